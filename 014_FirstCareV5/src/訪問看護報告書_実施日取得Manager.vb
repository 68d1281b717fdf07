''' <summary>
''' Fills a visit-day calendar for a nursing report with one mark per day of a month, using one
''' user's monthly billing data. Both public entry points first load the billing info for the
''' calendar's month. They then load the medical billing info, keyed by the plan and actual ids of
''' the first load. Next they walk the national, social and late-elderly insurance lists and write
''' day arrays into the shared calendar. The care path also writes each monthly actual record at its
''' service start date, while the medical path picks one of four loops from the R02 and psychiatric
''' flags.
''' </summary>
Class 訪問看護報告書_実施日取得Manager
    Private FK_利用者 As String
    Private is報告書精神 As Boolean

    Private myCalender As My訪問看護報告書_訪問日

    Private isH26年度版様式 As Boolean
    Private isR02年度4月以降 As Boolean

    Sub New(ByVal isH26年度版様式 As Boolean, FK_利用者 As String, is精神 As Boolean, myCalender As My訪問看護報告書_訪問日, ByVal isR02年度4月以降 As Boolean)
        MyBase.New()

        Me.isH26年度版様式 = isH26年度版様式
        Me.FK_利用者 = FK_利用者
        Me.is報告書精神 = is精神
        Me.myCalender = myCalender

        Me.isR02年度4月以降 = isR02年度4月以降
    End Sub

    ''' <summary>
    ''' Returns the last day of the calendar's default year-month; checkValueToカレンダー uses only its
    ''' year and month, while both load calls receive the date itself.
    ''' </summary>
    Private Function getカレンダー開始日() As Date

        Return FCLib.fc.d日付関係.月末(myCalender._Myデフォルト年月)

    End Function

    Private Function create請求計算情報() As c請求_利用者情報

        '2020/06/05 日付の関係で計算を作り直している。
        '報告書では、現在の前段として各月ごとの「計画前に」必要日数把握があるため、
        '請求計算情報では個別の計画ではなく、月毎の合計になることが必要。
        Dim m請求計算情報 As New c請求_利用者情報(en.請求計算方式.利用提供票別表_方式)


        m請求計算情報.InitLoad(Me.FK_利用者, getカレンダー開始日(), FCLib.en.請求_初期DB読込み_オプション.pl_月, True)

        Return m請求計算情報
    End Function
    Private Function create医療請求計算情報(ByVal m請求計算情報 As c請求_利用者情報) As c医療_請求_利用者情報


        Dim m医療請求_利用者情報 As New c医療_請求_利用者情報


        ' Needs the plan and actual record keys of the billing info already loaded, so
        ' create請求計算情報 must run first; totals are then calculated for the plan side only.
        m医療請求_利用者情報.InitLoad(Me.FK_利用者, getカレンダー開始日(),
                                              FCLib.en.請求_初期DB読込み_オプション.pl_月,
                                                  m請求計算情報.DB月単位情報_プラン.PK_XXメイン, m請求計算情報.DB月単位情報_実績.PK_XXメイン, False)
        m医療請求_利用者情報.Calc医療_請求計算_利用者請求書など(FCLib.en.プランまたは実績.プラン)

        Return m医療請求_利用者情報

    End Function
    Public Sub execute_介護()
        Dim m請求計算情報 As c請求_利用者情報 = create請求計算情報()
        Dim m医療請求_利用者情報 As c医療_請求_利用者情報 = create医療請求計算情報(m請求計算情報)

        ' On the care path only the special-visit day array of each medical record is written,
        ' before the monthly actual records.
        For Each arg保険リスト In {m医療請求_利用者情報.m医療保険請求データリスト_国保,
                                     m医療請求_利用者情報.m医療保険請求データリスト_社保, m医療請求_利用者情報.m医療保険請求データリスト_後期}
            For Each m医療データ In arg保険リスト
                checkValueToカレンダー(getカレンダー開始日(), m医療データ.訪問日_特別)
            Next
        Next

        For Each 月DB_データ In m請求計算情報.DB月間実績_リスト

            ' Uses the overlay variant of the setter, so a day already marked can carry a second
            ' mark; records not by this office give an empty string.
            myCalender.SetbyDate上書きしない_重ね表記あり(月DB_データ.サービス開始日時, get介護_実施日(m請求計算情報, 月DB_データ))

        Next


    End Sub

    Private Function get介護_実施日(m請求計算情報 As c請求_利用者情報, monthData As c月間DB_データ) As String
        ' And binds tighter than OrElse, so this reads as (type 13 and own type-13 office) or
        ' (type 63 and own type-63 office); And evaluates both of its sides.
        If monthData.Intサービス種類 = 13 And monthData.FK_サービス事業所 = mCashManager.Get自社情報().自己_PK_事業所_13 OrElse
           monthData.Intサービス種類 = 63 And monthData.FK_サービス事業所 = mCashManager.Get自社情報().自己_PK_事業所_63 Then
            ' Occupational-therapist visits get ◇ and any other qualification ○, so the two can be
            ' told apart on one calendar.
            If fc.ToInt(monthData.対象_13_資格者区分) = en.PT資格区分.作業療法士 Then
                Return "◇"
            Else
                Return "○"
            End If
        Else
            Return ""
        End If

    End Function


    Public Sub execute_医療()
        Dim m請求計算情報 As c請求_利用者情報 = create請求計算情報()
        Dim m医療請求_利用者情報 As c医療_請求_利用者情報 = create医療請求計算情報(m請求計算情報)


        For Each arg保険リスト In {m医療請求_利用者情報.m医療保険請求データリスト_国保,
                                     m医療請求_利用者情報.m医療保険請求データリスト_社保, m医療請求_利用者情報.m医療保険請求データリスト_後期}

            ' Only the R02 loops also receive the monthly actual list, which they need for the
            ' staff-qualification check on 実施日.
            If Me.isR02年度4月以降 Then
                If Me.is報告書精神 Then
                    loopデータ_医療_保険請求_精神_R02(getカレンダー開始日(), arg保険リスト, m医療請求_利用者情報.DB月間実績_リスト)
                Else
                    loopデータ_医療_保険請求_R02(getカレンダー開始日(), arg保険リスト, m医療請求_利用者情報.DB月間実績_リスト)
                End If
            Else
                If Me.is報告書精神 Then
                    loopデータ_医療_保険請求_精神(getカレンダー開始日(), arg保険リスト)
                Else
                    loopデータ_医療_保険請求(getカレンダー開始日(), arg保険リスト)
                End If
            End If
        Next

    End Sub

    Private Sub loopデータ_医療_保険請求(dateカレンダー開始日 As Date, ByVal argDataList As List(Of cデータ_医療_保険請求))

        ' The special-visit mark depends on the format: ○ normally, △ for the H26 format.
        Dim 行き過ぎなし As String = "○"
        If isH26年度版様式 = True Then
            行き過ぎなし = "△"
        End If

        ' Arrays go from the most specific, three-visit days as ◎, down to plain 実施日; as far as
        ' the no-overwrite setter keeps an existing mark, this order decides which mark a day
        ' shows.
        For Each m医療データ In argDataList
            'コレで逆に必要

            checkValueToカレンダー(dateカレンダー開始日, convert実施日_文字列(m医療データ.訪問日_３回, "◎"))


            checkValueToカレンダー(dateカレンダー開始日, m医療データ.訪問日_２回)
            checkValueToカレンダー(dateカレンダー開始日, m医療データ.訪問日_長時間)
            checkValueToカレンダー(dateカレンダー開始日, convert実施日_文字列(m医療データ.訪問日_特別, 行き過ぎなし))

            checkValueToカレンダー(dateカレンダー開始日, m医療データ.訪問日_実施日)
        Next


    End Sub
    Private Sub loopデータ_医療_保険請求_精神(dateカレンダー開始日 As Date, ByVal argDataList As List(Of cデータ_医療_保険請求))

        Dim 行き過ぎなし As String = "◎"
        If isH26年度版様式 = True Then
            行き過ぎなし = "✔"
        End If

        For Each m医療データ In argDataList
            ' Three-visit, two-visit and long-visit days are written only in the H26 format;
            ' otherwise only special, under-30-minute and 実施日 days are.
            If isH26年度版様式 = True Then

                checkValueToカレンダー(dateカレンダー開始日, convert実施日_文字列(m医療データ.訪問日_３回, "◎"))


                checkValueToカレンダー(dateカレンダー開始日, m医療データ.訪問日_２回)
                checkValueToカレンダー(dateカレンダー開始日, m医療データ.訪問日_長時間)

            End If

            '特別の場合（30分未満+特別連になることもあったが今は特別連でも✔がきている）
            checkValueToカレンダー(dateカレンダー開始日, m医療データ.訪問日_特別)

            ' Under-30-minute psychiatric days get ◎, or ✔ in the H26 format.
            checkValueToカレンダー(dateカレンダー開始日, convert実施日_文字列(m医療データ.訪問日_精神30分未満, 行き過ぎなし))

            checkValueToカレンダー(dateカレンダー開始日, m医療データ.訪問日_実施日)

        Next

    End Sub

    Private Sub loopデータ_医療_保険請求_R02(dateカレンダー開始日 As Date, ByVal argDataList As List(Of cデータ_医療_保険請求), ByVal arg月間DBリスト As List(Of c医療_月間DB_データ))


        For Each m医療データ In argDataList
            'コレで逆に必要

            checkValueToカレンダー(dateカレンダー開始日, convert実施日_文字列(m医療データ.訪問日_３回, "◎"))


            checkValueToカレンダー(dateカレンダー開始日, m医療データ.訪問日_２回)
            checkValueToカレンダー(dateカレンダー開始日, m医療データ.訪問日_長時間)
            checkValueToカレンダー(dateカレンダー開始日, convert実施日_文字列(m医療データ.訪問日_特別, "△"))


            ' 実施日 days served only by staff qualified 理 or 作 become ◇; all other days keep their
            ' original value.
            checkValueToカレンダー(dateカレンダー開始日, convert実施日_文字列_資格者区分判定(m医療データ.訪問日_実施日, "◇", arg月間DBリスト))
        Next


    End Sub

    Private Sub loopデータ_医療_保険請求_精神_R02(dateカレンダー開始日 As Date, ByVal argDataList As List(Of cデータ_医療_保険請求), ByVal arg月間DBリスト As List(Of c医療_月間DB_データ))


        For Each m医療データ In argDataList
            'コレで逆に必要

            checkValueToカレンダー(dateカレンダー開始日, convert実施日_文字列(m医療データ.訪問日_３回, "◎"))


            checkValueToカレンダー(dateカレンダー開始日, m医療データ.訪問日_２回)
            checkValueToカレンダー(dateカレンダー開始日, m医療データ.訪問日_長時間)
            '特別の場合（30分未満+特別連になることもあったが今は特別連でも✔がきている）
            checkValueToカレンダー(dateカレンダー開始日, m医療データ.訪問日_特別)
            ' The R02 psychiatric loop uses ✔ whatever the H26 flag says.
            checkValueToカレンダー(dateカレンダー開始日, convert実施日_文字列(m医療データ.訪問日_精神30分未満, "✔"))
            checkValueToカレンダー(dateカレンダー開始日, convert実施日_文字列_資格者区分判定(m医療データ.訪問日_実施日, "◇", arg月間DBリスト))
        Next


    End Sub

    ''' <summary>
    ''' Maps each non-empty entry to the given mark and leaves empty ones as Nothing, keeping length
    ''' and index; for example {"", "1", ""} with ◎ gives {Nothing, "◎", Nothing}. A zero-length
    ''' input returns Nothing.
    ''' </summary>
    Private Function convert実施日_文字列(ByVal valueList() As String, arg変換後の文字 As String) As String()
        Dim 戻り値 As String() = Nothing
        For i As Integer = 0 To valueList.Length - 1

            ' Grows the result one slot per step so index i stays aligned with the day index of
            ' the input.
            ReDim Preserve 戻り値(i)

            If String.IsNullOrEmpty(valueList(i)) = False Then
                戻り値(i) = arg変換後の文字
            End If
        Next

        Return 戻り値
    End Function
    Private Function convert実施日_文字列_資格者区分判定(ByVal valueList() As String, arg変換後の文字 As String, arg月間DBリスト As List(Of c医療_月間DB_データ)) As String()
        Dim 戻り値 As String() = Nothing

        For i As Integer = 0 To valueList.Length - 1

            ReDim Preserve 戻り値(i)

            If String.IsNullOrEmpty(valueList(i)) = False Then

                '2019 09 以降、作業療法士の回数は使ってはならなくなった
                '書かないことによって意味を持つ。
                '代わりにサービス種類コードの記載で判定する。
                Dim is作業療法士でない_OK人数がいるか As Boolean = False
                Dim is作業療法士あり As Boolean = False
                ' First scan: any record on day i with a qualification other than 理 or 作; records
                ' whose qualification is empty are skipped in both scans.
                For j As Integer = 0 To arg月間DBリスト.Count - 1
                    If String.IsNullOrEmpty(arg月間DBリスト(j).資格者区分) Then Continue For
                    If (i = fc.d日付関係.西暦D_Int(arg月間DBリスト(j).サービス開始日時)) AndAlso arg月間DBリスト(j).資格者区分 <> "理" AndAlso arg月間DBリスト(j).資格者区分 <> "作" Then
                        is作業療法士でない_OK人数がいるか = True
                        Exit For
                    End If
                Next
                ' Second scan: any record on day i whose qualification is 理 or 作.
                For j As Integer = 0 To arg月間DBリスト.Count - 1
                    If String.IsNullOrEmpty(arg月間DBリスト(j).資格者区分) Then Continue For
                    If (i = fc.d日付関係.西暦D_Int(arg月間DBリスト(j).サービス開始日時)) Then
                        If arg月間DBリスト(j).資格者区分 = "理" OrElse arg月間DBリスト(j).資格者区分 = "作" Then
                            is作業療法士あり = True
                            Exit For


                        End If
                    End If
                Next

                ' Example: day 12 with only a 作 record gives the mark; day 12 with a 作 record and
                ' one of another qualification keeps the original value, as does a day with no
                ' qualified record.
                If is作業療法士でない_OK人数がいるか = False AndAlso is作業療法士あり Then
                    戻り値(i) = arg変換後の文字

                Else
                    戻り値(i) = valueList(i)
                End If
            End If
        Next

        Return 戻り値
    End Function

    Private Sub checkValueToカレンダー(dateカレンダー開始日 As Date, ByVal valueList() As String)


        ' Index 0 is skipped, so arrays are indexed by day; index i becomes day i of the start
        ' date's year-month, e.g. index 3 gives the 3rd of that month.
        For i As Integer = 1 To valueList.Length - 1
            Dim d As Date = fc.d日付関係.西暦YM_Int2Date日指定(fc.d日付関係.西暦YM_Int(dateカレンダー開始日), i)
            Dim v As String = valueList(i)
            ' Debug.Print runs only in debug builds, so the trace has no effect in release.
            Debug.Print("{0} {1}", d, v)
            myCalender.SetbyDate上書きしない(d, v)

        Next

    End Sub
End Class
