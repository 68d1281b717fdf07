Imports System.Globalization

''' <summary>The Japanese calendar settings the date helpers share.</summary>
Public Class d日付関係_DATA
    ''' <summary>ja-JP with the Japanese (era) calendar: "gg" prints the era, "yy" the year in it.</summary>
    Public Shared ReadOnly Property JapanseCalendarCultureInfo As CultureInfo
        Get
            Return Global.BelriTix.d日付関係_基本.JapanseCalendarCultureInfo
        End Get
    End Property

    ''' <summary>
    ''' The first year of an era prints as 元年 (the framework's default; off when the app sets
    ''' Switch.System.Globalization.FormatJapaneseFirstYearAsANumber).
    ''' </summary>
    Public Shared ReadOnly Property JapaneseEraGannenEnabled As Boolean
        Get
            Dim asNumber As Boolean = False
            If AppContext.TryGetSwitch("Switch.System.Globalization.FormatJapaneseFirstYearAsANumber", asNumber) Then Return Not asNumber
            Return True
        End Get
    End Property
End Class

Namespace fc
    Partial Public Module fc

        ''' <summary>
        ''' Date helpers: the ones in 012's d日付関係_基本 (inherited) and the Japanese-era (和暦) forms.
        ''' Era text comes from the Japanese calendar, so 令和 and later eras follow the framework.
        ''' </summary>
        Public Class d日付関係
            Inherits Global.BelriTix.d日付関係_基本

            Private Const 空白YMD As String = "　　  年  月  日"
            Private Const 無期限 As String = "無期限"

            Private Shared ReadOnly Property JP As CultureInfo
                Get
                    Return d日付関係_DATA.JapanseCalendarCultureInfo
                End Get
            End Property
            Private Shared ReadOnly Property JCal As Calendar
                Get
                    Return JP.DateTimeFormat.Calendar
                End Get
            End Property

            ''' <summary>
            ''' No date (year 1, SQL Server's 1899/12/30 or 1900/01/01 at midnight): 012's rule, for FCLib's own
            ''' use (mAdo.isNullDate); the parts call mAdo.isNullDate, so importing this class and mAdo leaves one.
            ''' </summary>
            Friend Shared Shadows Function isNullDate(ByVal d As Date) As Boolean
                Return Global.BelriTix.d日付関係_基本.isNullDate(d)
            End Function
            Friend Shared Shadows Function isNullDate(ByVal d As String) As Boolean
                Return Global.BelriTix.d日付関係_基本.isNullDate(d)
            End Function

            ''' <summary>Today without the time (is時刻あり False), or now with it.</summary>
            Public Shared Overloads Function 当日(ByVal is時刻あり As Boolean) As Date
                If is時刻あり Then Return 当日()
                Return Date.Today
            End Function

            ''' <summary>"09:05"; a null date gives "" with isNull時空白.</summary>
            Public Shared Overloads Function 時間HM(ByVal d As Date, ByVal isNull時空白 As Boolean) As String
                If isNull時空白 AndAlso isNullDate(d) Then Return ""
                Return 時間HM(d)
            End Function
            ''' <summary>"09:05:30"; a null date gives "" with isNull時空白.</summary>
            Public Shared Overloads Function 時間HMS(ByVal d As Date, ByVal isNull時空白 As Boolean) As String
                If isNull時空白 AndAlso isNullDate(d) Then Return ""
                Return 時間HMS(d)
            End Function

#Region "eras"
            ''' <summary>Each era's first day and its name (明治 to the present era), oldest first.</summary>
            Public Shared Function GetJapanaseEras() As SortedDictionary(Of Date, String)
                Dim dic As New SortedDictionary(Of Date, String)
                For Each era As Integer In JCal.Eras
                    Dim first As Date = EraFirstDay(era)
                    If first <> Date.MinValue Then dic(first) = JP.DateTimeFormat.GetEraName(era)
                Next
                Return dic
            End Function

            ' The first day of an era: found by walking back from the era's year 1 until the era changes.
            Private Shared Function EraFirstDay(ByVal era As Integer) As Date
                Dim cal As Calendar = JCal
                Dim d As Date
                Try
                    d = cal.ToDateTime(1, 12, 31, 0, 0, 0, 0, era)
                Catch ex As ArgumentOutOfRangeException
                    Return cal.MinSupportedDateTime.Date
                End Try
                While d > cal.MinSupportedDateTime AndAlso cal.GetEra(d.AddDays(-1)) = era
                    d = d.AddDays(-1)
                End While
                Return d.Date
            End Function

            Public Shared Function GetJapaneseEraFirstDate(ByVal eraName As String) As Date?
                For Each kv In GetJapanaseEras()
                    If kv.Value = eraName Then Return kv.Key
                Next
                Return Nothing
            End Function

            ''' <summary>The last day of the era, or Nothing for the present era and unknown names.</summary>
            Public Shared Function GetJapaneseEraLastDate(ByVal eraName As String) As Date?
                Dim found As Boolean = False
                For Each kv In GetJapanaseEras()
                    If found Then Return kv.Key.AddDays(-1)
                    If kv.Value = eraName Then found = True
                Next
                Return Nothing
            End Function

            ''' <summary>The era's name for d ("令和"); no date means today.</summary>
            Public Shared Function Get元号(Optional ByVal d As Date = Nothing) As String
                If d = Nothing Then d = Date.Today
                Return d.ToString("gg", JP)
            End Function

            ''' <summary>The era's initial in Latin letters for d (M, T, S, H, R); no date means today.</summary>
            Public Shared Function Get英略元号(Optional ByVal d As Date = Nothing) As String
                If d = Nothing Then d = Date.Today
                Select Case Get元号(d)
                    Case "明治" : Return "M"
                    Case "大正" : Return "T"
                    Case "昭和" : Return "S"
                    Case "平成" : Return "H"
                    Case "令和" : Return "R"
                End Select
                Return EnglishInitial(d)
            End Function
            Private Shared Function EnglishInitial(ByVal d As Date) As String
                Dim ci As New CultureInfo("ja-JP")
                ci.DateTimeFormat.Calendar = New JapaneseCalendar()
                Return d.ToString("gg", ci).Substring(0, 1)
            End Function

            Public Shared Function GetJapaneseEraYearAsNumber(ByVal d As Date) As Integer
                Return JCal.GetYear(d)
            End Function

            ''' <summary>The year in the era as two digits, or 元 for the first year when 元年 is on.</summary>
            Public Shared Function GetJapaneseEraYearAs元Or00(ByVal d As Date) As String
                Dim y As Integer = JCal.GetYear(d)
                If y = 1 AndAlso d日付関係_DATA.JapaneseEraGannenEnabled Then Return "元"
                Return y.ToString("00")
            End Function
#End Region

#Region "和暦 text"
            Private Shared Function Is無期限(ByVal d As Date) As Boolean
                Return d.Year >= 9999
            End Function

            ' era, two-digit era year (元 in the first year when on), then the rest of the pattern.
            Private Shared Function Wareki(ByVal d As Date, ByVal rest As String, Optional ByVal sep As String = "", Optional ByVal yearAsNumber As Boolean = False) As String
                Dim y As String = If(yearAsNumber, JCal.GetYear(d).ToString("00"), GetJapaneseEraYearAs元Or00(d))
                Return Get元号(d) & sep & y & "年" & If(rest = "", "", d.ToString(rest, JP))
            End Function

            ''' <summary>"令和06年04月01日"; a null date gives "" with isNull時空白, else a blank form.</summary>
            Public Shared Function 和暦YMD(ByVal d As Date, Optional ByVal isNull時空白 As Boolean = False) As String
                If isNullDate(d) Then Return If(isNull時空白, "", 空白YMD)
                Return Wareki(d, "MM'月'dd'日'")
            End Function
            Public Shared Function 和暦YMD_無期限対応(ByVal d As Date, Optional ByVal isNull時空白 As Boolean = False) As String
                If Is無期限(d) Then Return 無期限
                Return 和暦YMD(d, isNull時空白)
            End Function
            ''' <summary>"令和06年04月".</summary>
            Public Shared Function 和暦YM(ByVal d As Date, Optional ByVal isNull時空白 As Boolean = False) As String
                If isNullDate(d) Then Return If(isNull時空白, "", "　　  年  月")
                Return Wareki(d, "MM'月'")
            End Function
            ''' <summary>"令和06年".</summary>
            Public Shared Function 和暦Y(ByVal d As Date, Optional ByVal isNull時空白 As Boolean = False) As String
                If isNullDate(d) Then Return If(isNull時空白, "", "　　  年")
                Return Wareki(d, "")
            End Function
            ''' <summary>"04月01日".</summary>
            Public Shared Function 和暦MD(ByVal d As Date, Optional ByVal isNull時空白 As Boolean = False) As String
                If isNullDate(d) Then Return If(isNull時空白, "", "  月  日")
                Return d.ToString("MM'月'dd'日'", JP)
            End Function
            ''' <summary>The year always as a number: "令和01年05月01日" (never 元年).</summary>
            Public Shared Function 和暦YMD_YearAsNumber(ByVal d As Date) As String
                Return Wareki(d, "MM'月'dd'日'", "", True)
            End Function
            Public Shared Function 和暦YM_YearAsNumber(ByVal d As Date) As String
                Return Wareki(d, "MM'月'", "", True)
            End Function
            Public Shared Function 和暦YMDHMS_YearAsNumber(ByVal d As Date) As String
                Return Wareki(d, "MM'月'dd'日' HH'時'mm'分'ss'秒'", "", True)
            End Function
            ''' <summary>Era initial and dotted numbers: "R06.04.01" ("" for a null date).</summary>
            Public Shared Function 和暦簡略Dot表示YMD(ByVal d As Date) As String
                If isNullDate(d) Then Return ""
                Return Get英略元号(d) & JCal.GetYear(d).ToString("00") & d.ToString(".MM.dd")
            End Function
            Public Shared Function 和暦簡略Dot表示YMD_無期限対応(ByVal d As Date) As String
                If Is無期限(d) Then Return 無期限
                Return 和暦簡略Dot表示YMD(d)
            End Function
            ''' <summary>Only the era shortened to its initial: "R06年04月01日".</summary>
            Public Shared Function 和暦年号のみ簡略YMD(ByVal d As Date) As String
                If isNullDate(d) Then Return ""
                Return Get英略元号(d) & JCal.GetYear(d).ToString("00") & d.ToString("'年'MM'月'dd'日'", JP)
            End Function
            Public Shared Function 和暦年号のみ簡略YM(ByVal d As Date) As String
                If isNullDate(d) Then Return ""
                Return Get英略元号(d) & JCal.GetYear(d).ToString("00") & d.ToString("'年'MM'月'", JP)
            End Function
            ''' <summary>"R06.04.01" for forms that print the era by its initial ("" for a null date).</summary>
            Public Shared Function __和暦HYYdotMMdotDD_内部用(ByVal d As Date) As String
                Return 和暦簡略Dot表示YMD(d)
            End Function
            Public Shared Function __和暦HYYdotMMdotDD_内部用_無期限対応(ByVal d As Date) As String
                Return 和暦簡略Dot表示YMD_無期限対応(d)
            End Function
            ''' <summary>"R06年04月01日".</summary>
            Public Shared Function __和暦HYY年MM月DD日_内部用(ByVal d As Date) As String
                Return 和暦年号のみ簡略YMD(d)
            End Function
            ''' <summary>"令和06年04月01日 09:05" after the prefix ("" for a null date).</summary>
            Public Shared Function __和暦YMDHM_年号の後に空白無し(ByVal d As Date, Optional ByVal prefix As String = "") As String
                If isNullDate(d) Then Return ""
                Return prefix & Wareki(d, "MM'月'dd'日' HH:mm")
            End Function
            ''' <summary>The MyDate form of a month: " 令和 06年04月" after the prefix, blanks for a null date.</summary>
            Public Shared Function __和暦YM_MyDate内部用(ByVal d As Date, Optional ByVal prefix As String = "") As String
                If isNullDate(d) Then Return prefix & " 　　   年  月"
                Return prefix & " " & Wareki(d, "MM'月'", " ")
            End Function
            ''' <summary>The MyDate form of a day in the month: "04月01日" after the prefix; is曜日 adds "(月)".</summary>
            Public Shared Function __和暦MD_MyDate内部用(ByVal d As Date, Optional ByVal prefix As String = "", Optional ByVal is曜日 As Boolean = False) As String
                If isNullDate(d) Then Return prefix & "  月  日"
                Return prefix & d.ToString("MM'月'dd'日'", JP) & If(is曜日, 曜日_カッコつき1文字(d), "")
            End Function
            Public Shared Function __和暦YMD_MyDate内部用_無期限対応(ByVal d As Date, Optional ByVal prefix As String = "") As String
                If Is無期限(d) Then Return prefix & " " & 無期限
                Return __和暦YMD_MyDate内部用(d.ToString(), prefix)
            End Function
            Public Shared Function __和暦YMD_印刷用_年号の後に空白無し_無期限対応(ByVal d As Date, Optional ByVal prefix As String = "", Optional ByVal NullDate時のパターン As String = 空白YMD) As String
                If Is無期限(d) Then Return prefix & 無期限
                Return __和暦YMD_印刷用_年号の後に空白無し(d, prefix, NullDate時のパターン)
            End Function
            ''' <summary>
            ''' The text is a date in the MyDate era form (" 令和 06年04月01日", "令和6年4月1日") that lies within its era:
            ''' MyDate moves a date before its era's first day or past its last day (平成31年05月01日) into the era it falls in.
            ''' </summary>
            Public Shared Function __Is和暦日付_MyDate内部用(ByVal s As String) As Boolean
                Dim d As Date
                If Not Global.FCLib.DateJp.TryParse(s, d) OrElse d < JCal.MinSupportedDateTime Then Return False
                Return s.Trim().StartsWith(Get元号(d))
            End Function
            ''' <summary>"午前 9:05" / "午後 1:30" ("" for a null date).</summary>
            Public Shared Function convertDateToString午前午後12時間表記(ByVal d As Date) As String
                If isNullDate(d) AndAlso d.TimeOfDay = TimeSpan.Zero AndAlso d.Year < 1900 Then Return ""
                Return If(d.Hour < 12, "午前 ", "午後 ") & (d.Hour Mod 12).ToString() & d.ToString(":mm")
            End Function
#End Region

#Region "months and periods"
            ''' <summary>"202404" (or "2024/04") as the month's first day.</summary>
            Public Shared Function ParseYYYYMM(ByVal s As String) As Date
                Dim t As String = If(s, "").Replace("/", "").Replace("-", "").Trim()
                Return New Date(CInt(t.Substring(0, 4)), CInt(t.Substring(4, 2)), 1)
            End Function
            ''' <summary>"20240401" (or "2024/04/01") as a date.</summary>
            Public Shared Function ParseYYYYMMDD(ByVal s As String) As Date
                Dim t As String = If(s, "").Replace("/", "").Replace("-", "").Trim()
                Return New Date(CInt(t.Substring(0, 4)), CInt(t.Substring(4, 2)), CInt(t.Substring(6, 2)))
            End Function
            Public Shared Function 当月の日数(ByVal d As Date) As Integer
                Return Date.DaysInMonth(d.Year, d.Month)
            End Function
            ''' <summary>Days in the month yyyymm (0: the current month, as 月末(Integer) takes it).</summary>
            Public Shared Function 当月の日数(ByVal yyyymm As Integer) As Integer
                Return 月末(yyyymm).Day
            End Function
            ''' <summary>yyyymm moved by a number of months: (202412, 1) gives 202501.</summary>
            Public Shared Function 西暦YM_Int翌月または前月(ByVal yyyymm As Integer, Optional ByVal 月数 As Integer = 1) As Integer
                Return 西暦YM_Int(西暦YM_Int2Date月初(yyyymm).AddMonths(月数))
            End Function
            Public Shared Function 西暦YM_Int翌年または前年(ByVal yyyymm As Integer, Optional ByVal 年数 As Integer = 1) As Integer
                Return 西暦YM_Int(西暦YM_Int2Date月初(yyyymm).AddYears(年数))
            End Function
            ''' <summary>The day before the same day three months on: 2024/04/01 gives 2024/06/30.</summary>
            Public Shared Function 三ヶ月後の前日(ByVal d As Date) As Date
                Return 数ヶ月後の前日(d, 3)
            End Function
            ''' <summary>The day before the same day some months on (a negative count goes back).</summary>
            Public Shared Function 数ヶ月後の前日(ByVal d As Date, ByVal 月数 As Integer) As Date
                Return d.AddMonths(月数).AddDays(-1)
            End Function
            ''' <summary>The day after the same day some months back: (2024/06/30, 3) gives 2024/03/31.</summary>
            Public Shared Function 数ヶ月前の翌日(ByVal d As Date, ByVal 月数 As Integer) As Date
                Return d.AddMonths(-月数).AddDays(1)
            End Function
            ''' <summary>The second period lies within the first, both ends included; unlike Is期間の中に完全に含まれる the end counts too.</summary>
            Public Shared Function Is期間の中に完全に含まれる_本当に完全に含まれている(ByVal i期間_開始 As Date, ByVal i期間_終了 As Date _
                    , ByVal iチェックされる日時_開始 As Date, ByVal iチェックされる日時_終了 As Date) As Boolean
                If i期間_開始 > i期間_終了 Then
                    Dim w As Date = i期間_開始 : i期間_開始 = i期間_終了 : i期間_終了 = w
                End If
                If iチェックされる日時_開始 > iチェックされる日時_終了 Then
                    Dim w As Date = iチェックされる日時_開始 : iチェックされる日時_開始 = iチェックされる日時_終了 : iチェックされる日時_終了 = w
                End If
                Return i期間_開始 <= iチェックされる日時_開始 AndAlso iチェックされる日時_終了 <= i期間_終了
            End Function

            ''' <summary>
            ''' Fills a month combo: the twelve months before the given month, that month and the three
            ''' after (more with FirstCare.ini [Debug] 各種年月コンボ延長月数, none past 最終年月 when given);
            ''' each item shows the 和暦 month and keys the month's first day; the given month is selected.
            ''' </summary>
            Public Shared Sub MakeCmb対象年月(ByVal cmb As ComboBox, ByVal d対象 As Date, ByVal 最終年月 As Object)
                Dim first As Date = 月初(d対象).AddMonths(-12)
                Dim last As Date = 月初(d対象).AddMonths(3 + Math.Max(0, Global.FCLib.PropIni.IsDebug_各種年月コンボ延長月数))
                If 最終年月 IsNot Nothing AndAlso IsDate(最終年月) AndAlso CDate(最終年月) < last Then last = 月初(CDate(最終年月))
                cmb.Items.Clear()
                Dim m As Date = first
                While m <= last
                    Dim item As New Global.FCLib.cComboData(和暦YM(m), 西暦YMD(m))
                    cmb.Items.Add(item)
                    If m = 月初(d対象) Then cmb.SelectedItem = item
                    m = m.AddMonths(1)
                End While
            End Sub
#End Region
        End Class
    End Module
End Namespace
