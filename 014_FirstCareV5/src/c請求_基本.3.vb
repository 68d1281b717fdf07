' Fills one billing line's per-day grid and then recomputes the line's totals and amounts from it.
' The shared Add明細行_日付リスト walks the days of a start–end range inside one month. For each day it
' works out the public-funding flags and the per-day count and units, with adjustments for
' transport, short-stay day strings, a remaining cap and prorated lines, and writes them into
' 日付リスト. Add日付リスト instead merges a ready grid. Both paths end in calc明細行_回数およびサービス単位数金額まで, which
' turns the grid into day-0 totals, 公費含む回数 and 公費含むサービス単位数_金額. In the grid, row 0 holds counts,
' row 8 holds units, and rows 1–7 hold counts by funding-flag combination.
Partial Public Class c請求_基本

    Public Shared Sub Add明細行_日付リスト(ByRef i明細行 As c請求_基本, ByVal iサービス開始日 As Date, ByVal iサービス終了日 As Date, _
                                                 Optional ByVal i残り最大_回数 As Integer = Integer.MinValue, Optional ByRef i公費リスト As List(Of c請求_公費情報) = Nothing, Optional is開始終了日時をセットする As Boolean = True, _
                                                Optional iAdd回数 As Integer = 1, _
                                                Optional Is月n回限定_回数セット可 As Boolean = False, Optional i送迎加算区分 As FCLib.en.送迎加算_タイプ = FCLib.en.送迎加算_タイプ.送迎加算なし, _
                                                Optional i短期XX個別加算_日付リスト As String = "", Optional i短期XX療養食加算_日付リスト As String = "")
        ' A missing funding list becomes an empty one, and because the parameter is ByRef the
        ' caller receives that new list.
        If i公費リスト Is Nothing Then i公費リスト = New List(Of c請求_公費情報)
        ' Keeps the requested count so that a day the individual-addition string marks "1" can
        ' restore it after an earlier day set it to 0.
        Dim iAdd回数1 As Integer = iAdd回数
        With i明細行
            If .サービスコード = "7000" Then
                i明細行 = i明細行
            End If
            ' If either date is null, no day is written, but the totals are still recalculated at
            ' the end.
            If (FCLib.mAdo.isNullDate(iサービス開始日) = True Or FCLib.mAdo.isNullDate(iサービス終了日) = True) Then
            Else
                If iサービス開始日 <= iサービス終了日 Then
                    Debug.Assert(iサービス開始日 <= iサービス終了日, "請求：オプション行：開始日と終了日が矛盾 開始：" & iサービス開始日 & " 終了：" & iサービス終了日)
                    If is開始終了日時をセットする Then
                        .サービス開始_日時 = iサービス開始日
                        .サービス終了_日時 = iサービス終了日
                    End If
                    ' The loop runs over day-of-month numbers, not dates, so the range must sit
                    ' inside one month.
                    Dim 開始日 As Integer = FCLib.fc.d日付関係.日付D_Int(iサービス開始日)
                    Dim 終了日 As Integer = FCLib.fc.d日付関係.日付D_Int(iサービス終了日)
                    ' A range that crosses months is reduced to its first day; for example, 28 Jan
                    ' to 3 Feb processes only day 28.
                    If FCLib.fc.d日付関係.西暦YM_Int(iサービス開始日) <> FCLib.fc.d日付関係.西暦YM_Int(iサービス終了日) Then
                        終了日 = 開始日
                    End If
                    If .Is日割タイプ Then
                        If .算定単位 = en.スケジュール_算定単位.月1回限度 Then
                            終了日 = 開始日
                        End If
                    End If
                    Dim is初回日付開始日付設定済み As Boolean = False
                    If .Is日割タイプ Then
                        ' On a prorated line whose stored start day lies after the loop's last
                        ' day, this flag lets the first pass mark that start day instead.
                        If 終了日 < FCLib.fc.d日付関係.日付D_Int(.サービス開始_日時) Then
                            is初回日付開始日付設定済み = True
                        End If
                    End If
                    Dim i日 As Integer
                    For i日 = 開始日 To 終了日
                        Dim i公費対象フラグ(2) As Boolean
                        For x = 0 To 2
                            i公費対象フラグ(x) = False
                        Next
                        ' Chooses whether the funding check for this day is done per month or per
                        ' day; the first two branches keep the line's own unit.
                        Dim st算定単位 As en.スケジュール_算定単位 = .算定単位
                        If .Is地域密着型_7X_初期加算行 Or (InStr(.サービス名称, "医療訪問看護減算") = 0 And .Is地域密着型_7X_減算独立行) Then
                        ElseIf .Is小規模多機能_73_看取り連携体制加算 Then
                        ElseIf .intサービス種類 = 61 Or .intサービス種類 = 65 Or _
                            .intサービス種類 = 66 Or .intサービス種類 = 71 Or .intサービス種類 = 73 Or _
                            .intサービス種類 = 75 Or .intサービス種類 = 76 Or .intサービス種類 = 77 Or _
                            Mid(.サービス種類, 1, 2) = "A1" Or _
                            Mid(.サービス種類, 1, 2) = "A2" Or _
                            Mid(.サービス種類, 1, 2) = "A5" Or _
                            Mid(.サービス種類, 1, 2) = "A6" Then
                            If 0 < InStr(.サービス名称, "加算") Then
                                st算定単位 = en.スケジュール_算定単位.一月につき
                            ElseIf .is総合事業_独自定率定額_月単位 Then
                                st算定単位 = en.スケジュール_算定単位.一月につき
                            End If
                        ElseIf .is総合事業_独自定率定額_月単位 Then
                            st算定単位 = en.スケジュール_算定単位.一月につき
                        End If
                        If st算定単位 = en.スケジュール_算定単位.一月につき Then
                            ' Monthly judging applies to special-area and treatment-improvement
                            ' rows and to everything except welfare equipment. Other monthly
                            ' welfare-equipment lines fall through to the single-day check.
                            If .Is特地加算行や中山間地域行 Or .Is介護職員処遇改善加算行 Or _
                                .Is介護職員等特定処遇改善加算行 Or Not .Is福祉用具 Then
                                Dim i日付 As Date = Nothing
                                ' For the discharge joint-guidance addition, funding is judged on
                                ' the parent line's first day with a count, searched over the
                                ' whole month or over the parent's prorated span.
                                If 0 < InStr(.サービス名称, "退院時共同指導加算") Then
                                    Dim s日付開始 As Integer = 1
                                    Dim e日付終了 As Integer = 31
                                    If .親データ.Is日割タイプ Then
                                        s日付開始 = .親データ.日割_サービス開始日付
                                        e日付終了 = .親データ.日割_サービス終了日付
                                    End If
                                    For i日1 As Integer = s日付開始 To e日付終了
                                        If 0 < .親データ.日付リスト.サービス日(0, i日1) Then
                                            c請求_公費情報.Get公費対象判定リスト(i公費リスト, .サービス種類, FCLib.fc.d日付関係.西暦YMD_Date日指定(iサービス開始日, i日1), i公費対象フラグ)
                                            Exit For
                                        End If
                                    Next

                                Else

                                    ' By default only the current day is checked. If the parent is
                                    ' prorated and covers this day, the search widens to span both
                                    ' the parent's range and the start day.
                                    Dim s日付開始 As Integer = i日
                                    Dim e日付終了 As Integer = i日
                                    If .親データ IsNot Nothing AndAlso .親データ.Is日割タイプ = True Then
                                        If .親データ.日割_サービス開始日付 <= i日 AndAlso i日 <= .親データ.日割_サービス終了日付 Then
                                            s日付開始 = Math.Min(.親データ.日割_サービス開始日付, FCLib.fc.d日付関係.日付D_Int(iサービス開始日))
                                            e日付終了 = Math.Max(.親データ.日割_サービス終了日付, FCLib.fc.d日付関係.日付D_Int(iサービス開始日))
                                        End If
                                    Else
                                    End If
                                    For i日1 As Integer = s日付開始 To e日付終了
                                        i日付 = FCLib.fc.d日付関係.西暦YMD_Date日指定(iサービス開始日, i日1)
                                        c請求_公費情報.Get公費対象判定リスト_月単位(i公費リスト, .サービス種類, i日付, i公費対象フラグ)
                                        ' The scan stops at the first day on which any of the
                                        ' three flags is set.
                                        If i公費対象フラグ(0) = True Or i公費対象フラグ(1) = True Then
                                            Exit For
                                        ElseIf i公費対象フラグ(2) = True Then
                                            Exit For
                                        End If
                                    Next
                                End If
                            Else
                                ' Per-day judgment uses the start date's year and month with the
                                ' loop day.
                                c請求_公費情報.Get公費対象判定リスト(i公費リスト, .サービス種類, DateSerial(FCLib.fc.d日付関係.西暦Y_Int(iサービス開始日), FCLib.fc.d日付関係.西暦M_Int(iサービス開始日), i日), i公費対象フラグ)
                            End If
                        Else
                            c請求_公費情報.Get公費対象判定リスト(i公費リスト, .サービス種類, DateSerial(FCLib.fc.d日付関係.西暦Y_Int(iサービス開始日), FCLib.fc.d日付関係.西暦M_Int(iサービス開始日), i日), i公費対象フラグ)
                        End If
                        ' Day d reads character d+1 of the string, so the first character is never
                        ' used. Days at or past the string length keep the previous day's count.
                        If i短期XX個別加算_日付リスト <> "" Then
                            If 1 <= i日 AndAlso i日 < Len(i短期XX個別加算_日付リスト) Then
                                If Mid(i短期XX個別加算_日付リスト, i日 + 1, 1) <> "1" Then
                                    iAdd回数 = 0
                                Else
                                    iAdd回数 = iAdd回数1
                                End If
                            End If
                        End If
                        ' A digit in the meal string becomes the day's count and "." means none;
                        ' as above, days beyond the string keep the previous value.
                        If i短期XX療養食加算_日付リスト <> "" Then
                            If 1 <= i日 AndAlso i日 < Len(i短期XX療養食加算_日付リスト) Then
                                Dim S = Mid(i短期XX療養食加算_日付リスト, i日 + 1, 1)
                                If S <> "." Then
                                    iAdd回数 = FCLib.fc.ToInt(S, False)
                                Else
                                    iAdd回数 = 0
                                End If
                            End If
                        End If
                        Dim intAdd回数 As Integer = iAdd回数, iサービス単位数 As Integer = iAdd回数
                        Select Case i送迎加算区分
                            Case FCLib.en.送迎加算_タイプ.送迎加算なし
                            Case Else
                                ' With a transport type set, the count survives only on the start
                                ' day for pickup or round trip, or on the end day for drop-off or
                                ' round trip. Every other day is zeroed. For example, a round trip
                                ' from the 3rd to the 5th keeps days 3 and 5 and zeroes day 4.
                                If (i送迎加算区分 <> FCLib.en.送迎加算_タイプ.送迎片道_迎え AndAlso _
                                           i送迎加算区分 <> FCLib.en.送迎加算_タイプ.送迎往復) OrElse i日 <> FCLib.fc.d日付関係.日付D_Int(iサービス開始日) Then
                                    If (i送迎加算区分 <> FCLib.en.送迎加算_タイプ.送迎片道_送り AndAlso _
                                               i送迎加算区分 <> FCLib.en.送迎加算_タイプ.送迎往復) OrElse i日 <> FCLib.fc.d日付関係.日付D_Int(iサービス終了日) Then
                                        intAdd回数 = 0 : iサービス単位数 = 0
                                    End If
                                End If
                        End Select

                        ' The cap limits only the count; the units still use iサービス単位数. With a cap
                        ' of 0 and iAdd回数 1, the count becomes 0 while row 8 still gains 1.
                        If Not FCLib.mAdo.isNullInt(i残り最大_回数) Then
                            intAdd回数 = Math.Min(intAdd回数, i残り最大_回数)
                        End If
                        ' A zero count without transport records only units. Unless the line has a
                        ' period schedule, the loop then ends.
                        If intAdd回数 = 0 AndAlso i送迎加算区分 = FCLib.en.送迎加算_タイプ.送迎加算なし Then
                            .日付リスト.サービス日(8, i日) += iサービス単位数
                            If Not .Is期間あり_スケジュール Then Exit For
                            Continue For
                        ' A prorated line sets count 1 on its start day rather than adding, so
                        ' running the same range twice does not raise the count.
                        ElseIf .Is日割タイプ AndAlso Not .Is地域密着型_7X_減算独立行 AndAlso Not .Is地域密着型_7X_初期加算行 Then
                            If FCLib.fc.d日付関係.日付D_Int(.サービス開始_日時) = i日 Then
                                .日付リスト.サービス日(0, i日) = 1
                                .日付リスト.サービス日(8, i日) += 1
                            ElseIf is初回日付開始日付設定済み = True Then
                                is初回日付開始日付設定済み = False
                                .日付リスト.サービス日(0, FCLib.fc.d日付関係.日付D_Int(.サービス開始_日時)) = 1
                                .日付リスト.サービス日(8, FCLib.fc.d日付関係.日付D_Int(.サービス開始_日時)) += 1
                            End If
                        Else
                            ' For a non-insurance service not scheduled per single use, the day's
                            ' units come from Calc金額 using that service's calculation unit and
                            ' step, not from the count.
                            .日付リスト.サービス日(0, i日) += intAdd回数
                            If .Is保険外サービス AndAlso .Is保険外_一回単位_スケジュール = False Then
                                Dim dat保険外サービス = get保険外サービス(.保険外コード, .サービス開始_日時.ToString("yyyyMM"))
                                Dim 金額 As Integer = 0, サービス単位数 As Integer = 0
                                c吹き出し_月間_99_保険外.Calc金額(.サービス開始_日時, .サービス終了_日時, 1, dat保険外サービス.料金計算単位, dat保険外サービス.刻み単位, 金額, サービス単位数)
                                .日付リスト.サービス日(8, i日) += サービス単位数
                            Else
                                .日付リスト.サービス日(8, i日) += iサービス単位数
                            End If
                        End If
                        ' The three flags map to rows as follows: flag 0 only goes to 1, flag 1
                        ' only to 2, flag 2 only to 3, flags 0+1 to 4, flags 0+2 to 5, flags 1+2
                        ' to 6, and all three to 7. With no flag set, no funding row changes.
                        If i公費対象フラグ(0) = True And i公費対象フラグ(1) = False And i公費対象フラグ(2) = False Then
                            .日付リスト.サービス日(1, i日) += intAdd回数
                        ElseIf i公費対象フラグ(0) = True And i公費対象フラグ(1) = True And i公費対象フラグ(2) = False Then
                            .日付リスト.サービス日(4, i日) += intAdd回数
                        ElseIf i公費対象フラグ(0) = True And i公費対象フラグ(1) = False And i公費対象フラグ(2) = True Then
                            .日付リスト.サービス日(5, i日) += intAdd回数
                        ElseIf i公費対象フラグ(0) = True And i公費対象フラグ(1) = True And i公費対象フラグ(2) = True Then
                            .日付リスト.サービス日(7, i日) += intAdd回数
                        ElseIf i公費対象フラグ(0) = False And i公費対象フラグ(1) = True And i公費対象フラグ(2) = False Then
                            .日付リスト.サービス日(2, i日) += intAdd回数
                        ElseIf i公費対象フラグ(0) = False And i公費対象フラグ(1) = True And i公費対象フラグ(2) = True Then
                            .日付リスト.サービス日(6, i日) += intAdd回数
                        ElseIf i公費対象フラグ(0) = False And i公費対象フラグ(1) = False And i公費対象フラグ(2) = True Then
                            .日付リスト.サービス日(3, i日) += intAdd回数
                        End If
                        ' The cap is a ByVal copy, so decrementing it only limits later days in
                        ' this call, and only while it is positive.
                        If Not FCLib.mAdo.isNullInt(i残り最大_回数) AndAlso 0 < i残り最大_回数 Then
                            i残り最大_回数 -= 1
                        End If
                        ' Plain single-use lines stop after the first day; transport, period,
                        ' small-scale period and prorated lines go on through the range.
                        If i送迎加算区分 = FCLib.en.送迎加算_タイプ.送迎加算なし AndAlso Not .Is期間あり_スケジュール AndAlso _
                                Not .Is小規模多機能_期間_スケジュール AndAlso Not .Is日割タイプ Then
                            Exit For
                        End If
                        If .Is地域密着型_7X_減算独立行 Then
                            Exit For
                        End If
                        If i送迎加算区分 <> FCLib.en.送迎加算_タイプ.送迎加算なし Then
                            i送迎加算区分 = i送迎加算区分
                        End If
                    Next
                End If
            End If
            ' With no cap given, monthly lines are allowed to set their count to 1 in the
            ' calculation.
            If FCLib.mAdo.isNullInt(i残り最大_回数) Then
                Is月n回限定_回数セット可 = True
            End If
            calc明細行_回数およびサービス単位数金額まで(i明細行, i公費リスト, Is月n回限定_回数セット可)
        End With
    End Sub
    ''' <summary>
    ''' Picks which lookup to use by comparing the six-digit year-month string with "201910"; for
    ''' equal-length digit strings, text order matches numeric order. An empty month gives a new
    ''' default object.
    ''' </summary>
    Private Shared Function get保険外サービス(ByVal cd As String, ByVal YM As String) As cデータ_登録_保険外サービスBase
        If YM <> "" Then
            If YM >= 201910.ToString Then
                Return mCashManager.Get保険外サービス情報_201910(cd)
            Else
                Return mCashManager.Get保険外サービス情報(cd)
            End If
        End If
        Return New cデータ_登録_保険外サービス_201910
    End Function
    ''' <summary>
    ''' Merges another date list into this line. Prorated lines take only the positive values,
    ''' so repeated merges do not double them. Other lines add the values.
    ''' </summary>
    ''' <summary>
    ''' The same for this line itself.
    ''' </summary>
    Public Sub Add明細行_日付リスト(ByVal iサービス開始日 As Date, ByVal iサービス終了日 As Date, _
                                                 Optional ByVal i残り最大_回数 As Integer = Integer.MinValue, Optional ByRef i公費リスト As List(Of c請求_公費情報) = Nothing, Optional is開始終了日時をセットする As Boolean = True, _
                                                Optional iAdd回数 As Integer = 1, _
                                                Optional Is月n回限定_回数セット可 As Boolean = False, Optional i送迎加算区分 As FCLib.en.送迎加算_タイプ = FCLib.en.送迎加算_タイプ.送迎加算なし, _
                                                Optional i短期XX個別加算_日付リスト As String = "", Optional i短期XX療養食加算_日付リスト As String = "")
        ' Passes Me into the shared method, so any reassignment of its ByRef line there does not
        ' replace this instance.
        Add明細行_日付リスト(Me, iサービス開始日, iサービス終了日, i残り最大_回数, i公費リスト, is開始終了日時をセットする, iAdd回数, Is月n回限定_回数セット可, i送迎加算区分, i短期XX個別加算_日付リスト, i短期XX療養食加算_日付リスト)
    End Sub
    ''' <summary>
    ''' Day 0 is not merged because the calculation rebuilds it from days 1–31. Monthly counts are
    ''' allowed only when the cap argument counts as null.
    ''' </summary>
    Public Shared Sub Add日付リスト(ByRef i明細行 As c請求_基本, ByRef i日付リスト As c請求_日付, ByVal i残り最大_回数 As Integer, ByRef i公費リスト As List(Of c請求_公費情報))
        With i明細行
            Dim i単位 As Integer, i日付 As Integer
            For i単位 = 0 To 8
                For i日付 = 1 To 31
                    If .Is日割タイプ Then
                        If i日付リスト.サービス日(i単位, i日付) > 0 Then
                            .日付リスト.サービス日(i単位, i日付) = i日付リスト.サービス日(i単位, i日付)
                        End If
                    Else
                        .日付リスト.サービス日(i単位, i日付) += i日付リスト.サービス日(i単位, i日付)
                    End If
                Next
            Next
            calc明細行_回数およびサービス単位数金額まで(i明細行, i公費リスト, FCLib.mAdo.isNullInt(i残り最大_回数))
        End With
    End Sub

    ''' <summary>
    ''' Produces the discounted units, the per-row totals in day 0 of the grid, the counts including
    ''' public funding, and the amounts for rows 0–7.
    ''' </summary>
    Private Shared Sub calc明細行_回数およびサービス単位数金額まで(ByRef i明細行 As c請求_基本, ByVal i公費リスト As List(Of c請求_公費情報), Optional Is月n回限定_回数セット可 As Boolean = False)
        With i明細行
            'こちらの計算をほかの単位につかってはいけない sample .日付リスト.サービス日(0, 0)
            If .事業所_割引率 = 0 Then
                ' The discount is applied only to non-negative units and rounds half up. For
                ' example, 250 units at 10% gives Fix(0.5 + 225) = 225, and 333 units at 15% gives
                ' Fix(0.5 + 283.05) = 283.
                .割引後単位数 = .サービス単位数
            Else
                If 0 > .サービス単位数 Then
                    .割引後単位数 = .サービス単位数
                Else
                    .割引後単位数 = Fix(0.5 + (.サービス単位数 * (100 - .事業所_割引率) / 100)) 'fixにより少数部分の削除をする
                End If
            End If
            Dim i単位 As Integer, i日付 As Integer
            For i単位 = 0 To 8
                Dim 全サービス数へ加算日付フラグ As Integer
                If .Is地域密着型_7X_減算独立行 = True Then
                    全サービス数へ加算日付フラグ = 0
                ElseIf Not .Is日割タイプ Then
                    全サービス数へ加算日付フラグ = 0
                Else
                    全サービス数へ加算日付フラグ = 1
                End If
                ' For prorated lines other than separate subtraction rows, the row-0 total is the
                ' prorated day count; every other total is the sum of days 1–31.
                If (全サービス数へ加算日付フラグ And If(i単位 = 0, 1, 0)) <> 0 Then
                    .日付リスト.サービス日(i単位, 0) = .日割_日数
                Else
                    .日付リスト.サービス日(i単位, 0) = 0
                    For i日付 = 1 To 31
                        .日付リスト.サービス日(i単位, 0) += .日付リスト.サービス日(i単位, i日付)
                    Next
                End If
                ' Funding rows of prorated lines take their counts from the funded days in the
                ' prorated range of the start month, capped at the total count.
                If Not .Is地域密着型_7X_減算独立行 AndAlso .Is日割タイプ AndAlso i単位 <> 0 AndAlso i単位 <> 8 Then
                    Dim 日付開始 As Date = DateSerial(FCLib.fc.d日付関係.西暦Y_Int(.サービス開始_日時), FCLib.fc.d日付関係.西暦M_Int(.サービス開始_日時), .日割_サービス開始日付)
                    Dim 日付終了 As Date = DateSerial(FCLib.fc.d日付関係.西暦Y_Int(.サービス開始_日時), FCLib.fc.d日付関係.西暦M_Int(.サービス開始_日時), .日割_サービス終了日付)
                    .公費含む回数(i単位) = Math.Min(.公費含む回数(0), c請求_公費情報.Get日割用_公費対象日数(i公費リスト, .サービス種類, 日付開始, 日付終了, i単位))
                Else
                    .公費含む回数(i単位) = .日付リスト.サービス日(i単位, 0)
                    If .Is保険外サービス AndAlso .Is保険外_一回単位_スケジュール = False Then
                        .公費含む回数(i単位) = .日付リスト.サービス日(i単位, 0)
                    End If
                End If

                If .Is福祉用具 AndAlso i単位 = 8 Then
                    If .公費含む回数(8) > 0 Then
                    End If
                End If
                ' Amounts are set only for rows with a positive count, and row 8 never gets an
                ' amount.
                If .公費含む回数(i単位) > 0 AndAlso i単位 <> 8 Then
                    If .Is福祉用具 Then
                        If i単位 = 0 Then
                            ' For welfare equipment, row 0 gets the whole discounted amount. A
                            ' partial row gets a rounded per-count share times its count, and
                            ' every row is capped at row 0. For example, 1000 units with counts 3
                            ' and 2 gives Fix(0.5 + 333.33) × 2 = 666.
                            .公費含むサービス単位数_金額(0) = .割引後単位数
                        Else
                            If .公費含む回数(i単位) <> .公費含む回数(0) Then
                                .公費含むサービス単位数_金額(i単位) = Fix(0.5 + (.割引後単位数 / .公費含む回数(0))) * .公費含む回数(i単位)
                            Else
                                .公費含むサービス単位数_金額(i単位) = .割引後単位数
                            End If
                        End If
                        .公費含むサービス単位数_金額(i単位) = Math.Min(.公費含むサービス単位数_金額(i単位), .公費含むサービス単位数_金額(0))
                    ElseIf Not .Is地域密着型_7X_減算独立行 AndAlso .Is日割タイプ Then
                        ' Prorated lines are priced per counted day only when monthly counts are
                        ' allowed; otherwise both count and amount are cleared.
                        If Is月n回限定_回数セット可 Then
                            .公費含むサービス単位数_金額(i単位) = .割引後単位数 * .公費含む回数(i単位)
                        Else
                            .公費含む回数(i単位) = 0
                            .公費含むサービス単位数_金額(i単位) = 0
                        End If
                    ElseIf (.算定単位 = en.スケジュール_算定単位.月1回限度) OrElse (.算定単位 = en.スケジュール_算定単位.一月につき) OrElse (.is総合事業_独自定率定額_月単位) Then
                        ' Monthly lines count once, except discharge guidance, which keeps a count
                        ' above 1. When monthly counts are not allowed, both are cleared.
                        If Is月n回限定_回数セット可 Then
                            If .Is退院時共同指導加算行 Then
                                .公費含む回数(i単位) = IIf(1 < .公費含む回数(i単位), .公費含む回数(i単位), 1)
                            Else
                                .公費含む回数(i単位) = 1
                            End If
                            .公費含むサービス単位数_金額(i単位) = .割引後単位数 * .公費含む回数(i単位)
                        Else
                            .公費含む回数(i単位) = 0
                            .公費含むサービス単位数_金額(i単位) = 0
                        End If
                    Else
                        .公費含むサービス単位数_金額(i単位) = .割引後単位数 * .公費含む回数(i単位)
                    End If
                End If
            Next
            ' With no discount rate, the discounted units are reset to 0 once the amounts have
            ' been computed.
            If .事業所_割引率 = 0 Then
                .割引後単位数 = 0
            End If
        End With
    End Sub

End Class
