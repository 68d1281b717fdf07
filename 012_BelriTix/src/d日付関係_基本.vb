' Shared date helpers covering day, week, month and year arithmetic, fixed-pattern Gregorian and
' Japanese-era formatting, null-date detection, age, and interval overlap tests. Most arithmetic
' splits a date into year, month and day integers with 西暦Y_Int, 西暦M_Int and 西暦D_Int, then rebuilds
' it with DateSerial, which rolls an out-of-range day or month into the next unit. Era formatting
' depends on the shared constructor having swapped the ja-JP culture's calendar to
' JapaneseCalendar, so that "gg" and "yy" give the era name and era year. isNullDate is the common
' guard: the formatters return blanks or placeholders for dates it treats as unset.
Option Strict Off

Imports System.Globalization

' The date helpers FCLib's fc.d日付関係 builds on (it inherits this class and adds the rest).
Public Class d日付関係_基本
 Public Shared ReadOnly EnglishCultureInfo As CultureInfo = New CultureInfo("en-US")
 Public Shared ReadOnly JapanseCalendarCultureInfo As CultureInfo = New CultureInfo("ja-JP")

Shared Sub New()
 ' The ja-JP culture is built with New, so it is not read-only and its calendar can be replaced;
 ' without this, every format using JapanseCalendarCultureInfo would print Gregorian years.
 JapanseCalendarCultureInfo.DateTimeFormat.Calendar = New JapaneseCalendar
End Sub
Dim mToday As Date
Shared Sub Init()
End Sub

''' <summary>
''' Sets the machine clock through VB's DateString and TimeString, passing the date as yyyy-MM-dd
''' and the time as HH:mm:ss.
''' </summary>
Public Shared Sub システム時間設定(ByVal iDateTime As DateTime)
DateString = 西暦YMD(iDateTime)
TimeString = 時間HMS(iDateTime)
End Sub

    ''' <summary>
    ''' Steps back one day at a time until 曜日_String gives Sunday, so it takes at most six steps; a
    ''' Sunday input is returned unchanged. A Wednesday goes back three days.
    ''' </summary>
    Public Shared Function 週初日(ByVal i基準日 As Date) As Date
    Dim 本日 As Date
    本日 = i基準日
        Do
            If ("日曜日" = 曜日_String(本日)) Then
            Exit Do
            End If
            本日 = 翌日または前日(本日, -1)
        Loop
        Return 本日
     End Function
    ''' <summary>
    ''' Mirror of 週初日: steps forward until Saturday, and a Saturday input is returned unchanged.
    ''' </summary>
    Public Shared Function 週末(ByVal i基準日 As Date) As Date
    Dim 本日 As Date
        本日 = i基準日
        Do
            If ("土曜日" = 曜日_String(本日)) Then
                Exit Do
            End If
            本日 = 翌日または前日(本日, 1)
        Loop
        Return 本日
    End Function
'--------------------------------------------------------
Public Shared Function 当日() As Date
    ' Adding zero minutes returns Now as it is, seconds included.
    Return DateAdd(DateInterval.Minute, 0, DateTime.Now)
End Function
'-------------------------------------------------------
Public Shared Function 翌日または前日(ByVal d As Date, Optional ByVal 日数 As Integer = 1) As Date
' DateSerial normalises the day: 2024-01-31 with 日数 1 asks for day 32 of January and gets
' 2024-02-01; a negative count crosses back into the previous month. The time of day is dropped.
Return DateSerial(西暦Y_Int(d), 西暦M_Int(d), 西暦D_Int(d) + 日数)
End Function
Public Shared Function 翌月または前月(ByVal d As Date, Optional ByVal 月数 As Integer = 1) As Date
Dim ld As Integer = 日付D_Int(d)
Dim 翌月 As Date = DateSerial(西暦Y_Int(d), 西暦M_Int(d) + 月数, 1)
' The day is clamped to the target month's length. For 2024-01-31 plus one month, 翌月 starts as
' 2024-02-01, 月末 gives day 29, and 31 > 29, so 2024-02-29 is returned.
If (ld <= 日付D_Int(月末(翌月))) Then
    '日が末日より大きくない場合
    翌月 = DateSerial(西暦Y_Int(翌月), 西暦M_Int(翌月), ld)
Else '日付が１つずれるからと言って、その月の末日をセットする
    翌月 = 月末(翌月)
End If
Return 翌月
End Function
'--------------------------------------------------------------
Public Shared Function 翌年または前年(ByVal d As Date, Optional ByVal 年数 As Integer = 1) As Date
' The day is not clamped, so 2024-02-29 plus one year becomes DateSerial(2025, 2, 29), which rolls
' over to 2025-03-01.
Return DateSerial(西暦Y_Int(d) + 年数, 西暦M_Int(d), 西暦D_Int(d))
End Function
'--------------------------------------------------------------
Public Shared Function 月初(ByVal d As Date) As Date
Return DateSerial(西暦Y_Int(d), 西暦M_Int(d), 1)
End Function
Public Shared Function 月初(ByVal i年月_YYYYMM As Integer) As Date
    ' Zero means the current month.
    If (0 = i年月_YYYYMM) Then
        Return 月初(当日())
    Else
        ' The division is floating-point, so CInt rounds: 202412 / 100 is 2024.12, which gives
        ' 2024, and Mod 100 gives 12.
        Return DateSerial(CInt(i年月_YYYYMM / 100), i年月_YYYYMM Mod 100, 1)
    End If
End Function
'--------------------------------------------------------------
Public Shared Function 月末(ByVal d As Date) As Date
' Day 0 of the following month is the last day of this one: February 2024 gives DateSerial(2024,
' 3, 0), which is 2024-02-29.
Return DateSerial(西暦Y_Int(d), 西暦M_Int(d) + 1, 0)
End Function
Public Shared Function 月末_最終時間(ByVal d As Date) As DateTime
    ' Joining the date and the time text makes a string, which Option Strict Off converts back to
    ' DateTime by parsing it under the current culture.
    Return 月末(d) & " 23:59:59"
End Function
Public Shared Function 月末(ByVal i年月_YYYYMM As Integer) As Date
    If (0 = i年月_YYYYMM) Then
        Return 月末(当日())
    Else
        Return DateSerial(CInt(i年月_YYYYMM / 100), i年月_YYYYMM Mod 100 + 1, 0)
    End If
End Function
'----------------------------------------------------------------------------------------
Public Shared Function 日付D(ByVal d As Date) As String
Return Format(d, "dd")
End Function
Public Shared Function 日付D_Int(ByVal d As Date) As Integer
Return CInt(日付D(d))
End Function
Public Shared Function 日付S_Int(ByVal d As Date) As Integer
' Returns the seconds component, 0 to 59.
Return CInt(Format(d, "ss"))
End Function
'------------------------------------------------------------------
Public Shared Function 曜日_Index(ByVal d As Date, Optional ByVal is初日は日曜日 As Boolean = True) As Integer
Dim i As Integer = 0
' The result is 1 to 7. With a Sunday start, Sunday is 1. With a Monday start, Monday is 1 and
' Sunday is 7.
If (is初日は日曜日) Then i = DatePart(DateInterval.Weekday, d, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) _
  Else i = DatePart(DateInterval.Weekday, d, FirstDayOfWeek.Monday, FirstWeekOfYear.Jan1)
Return i
End Function

Public Shared Function 曜日_String(ByVal d As Date) As String
Dim i As Integer = 0
i = DatePart(DateInterval.Weekday, d, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
' Mid takes the i-th character, so Sunday (1) gives 日曜日; 週初日 and 週末 compare against exactly these
' strings.
Return (Mid("日月火水木金土", i, 1)) & "曜日"
End Function
Public Shared Function 曜日_カッコつき1文字(ByVal d As Date) As String
Dim i As Integer = 0
i = DatePart(DateInterval.Weekday, d, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
Return "(" & (Mid("日月火水木金土", i, 1)) & ")"
End Function
'------------------------------------------------------------------------
Public Shared Function 日時DHM(ByVal d As Date) As String
Return Format$(d, "dd HH:mm")
End Function
'--------------------------------------------------------------
Public Shared Function 時間HMS(ByVal d As Date) As String
Return Format$(d, "HH:mm:ss")
End Function
Public Shared Function 時間HM(ByVal d As Date) As String
Return Format$(d, "HH:mm")
End Function
Public Shared Function 西暦YMDHM(ByVal d As Date) As String
' Formatting under en-US fixes the ":" time separator, which is culture-dependent, whatever the
' thread culture is.
Return d.ToString("yyyy-MM-dd HH:mm", EnglishCultureInfo)
End Function
Public Shared Function 西暦YMDHMS(ByVal d As Date) As String
Return d.ToString("yyyy-MM-dd HH:mm:ss", EnglishCultureInfo)
End Function

Public Shared Function 西暦YMD(ByVal d As Date) As String
Return d.ToString("yyyy-MM-dd", EnglishCultureInfo)
End Function
Public Shared Function 西暦YMD_Date(ByVal d As Date) As Date
' The string result is implicitly converted back to Date, so the time of day is dropped.
Return 西暦YMD(d)
End Function
Public Shared Function 西暦YMD_SQL形式111_Slash(ByVal d As Date) As String
Return d.ToString("yyyy/MM/dd", EnglishCultureInfo)
End Function
'------------------------------------------------
Public Shared Function 西暦YM_Int(ByVal d As Date) As Integer
' 2024-12-05 gives the integer 202412.
Return CInt(d.ToString("yyyyMM", EnglishCultureInfo))
End Function
Public Shared Function 西暦YM_Int2Date月初(ByVal yyyymm As Integer) As Date
Return 西暦YM_Int2Date日指定(yyyymm, 1)
End Function
Public Shared Function 西暦YM_Int2Date月末(ByVal yyyymm As Integer) As Date
Return 月末(西暦YM_Int2Date月初(yyyymm))
End Function
Public Shared Function 西暦YM_Int2Date日指定(ByVal yyyymm As Integer, Optional ByVal i日 As Integer = 1) As Date
Dim iYYYY As Integer = CInt(yyyymm / 100)
Dim iMM As Integer = yyyymm Mod 100
' Years below 1900, and months outside 1 to 12, give Date.MinValue. So 0 gives MinValue here,
' whereas 月初(Integer) treats 0 as the current month. A day past the month's end rolls over through
' DateSerial.
If (iYYYY < 1900 OrElse iMM < 1 OrElse 12 < iMM) Then
    Return Date.MinValue
Else
    Return DateSerial(iYYYY, iMM, i日)
End If
End Function
Public Shared Function 西暦YMD_Date日指定(ByVal yyyymmdd As Date, ByVal i日 As Integer) As Date
' Keeps the year and month of the date and replaces only the day.
Return 西暦YM_Int2Date日指定(西暦YM_Int(yyyymmdd), i日)
End Function
Public Shared Function 西暦Y_Int(ByVal d As Date) As Integer
Return CInt(d.ToString("yyyy", EnglishCultureInfo))
End Function
Public Shared Function 西暦M_Int(ByVal d As Date) As Integer
Return CInt(d.ToString("MM", EnglishCultureInfo))
End Function
Public Shared Function 西暦D_Int(ByVal d As Date) As Integer
Return CInt(d.ToString("dd", EnglishCultureInfo))
End Function
'-----------------------------------------------------------------
Public Shared Function __和暦YMD_MyDate内部用(ByVal d As String, Optional ByVal prefix As String = "") As String
'和暦に変換する
Dim sRtn As String
Dim d2 As Date
' Takes a string so that unparseable input also falls into the placeholder, whose full-width
' spaces keep the printed width of a real date.
If (Not IsDate(d)) OrElse (isNullDate(CDate(d))) Then
    sRtn = prefix & " 　　   年  月  日" '全角スペースつかう
Else
    d2 = CDate(d)
    ' gives the era name, a space, the two-digit era year, then month and day, all through the
    ' calendar set in the shared constructor.
    sRtn = prefix & " " & d2.ToString("gg yy'年'MM'月'dd'日'", JapanseCalendarCultureInfo)
End If
Return sRtn
End Function
Public Shared Function __和暦YMD_印刷用_年号の後に空白無し(ByVal d As Date _
                 , Optional ByVal prefix As String = "" _
                       , Optional ByVal NullDate時のパターン As String = "　　  年  月  日") As String
'和暦に変換する
If (isNullDate(d)) Then
    Return NullDate時のパターン '全角入れる  。半角(&H92&)だとフォントがおかしい
End If
' The date goes through d.ToString and is parsed again inside the helper. After trimming, the era
' name fills the first two characters, so a space in the third position is removed, turning "令和
' 06年…" into "令和06年…".
Dim s As String = Trim(__和暦YMD_MyDate内部用(d.ToString, ""))
If (" " = Mid(s, 3, 1)) Then
    s = Mid(s, 1, 2) & Mid(s, 4)
End If
Return prefix & s
End Function

'-----------------------------------------------------------------
Public Shared Function __西暦YYYY_MM_DD_HH_MM_SS_内部用(ByVal d As Date) As String
' An empty string lets callers leave the field unset.
If (isNullDate(d)) Then
    Return ""  'セットないよう
End If
Return d.ToString("yyyy-MM-dd HH:mm:ss")
End Function
Public Shared Function __西暦YYYYMMDDHHMMSS_内部用(ByVal d As Date) As String
If (isNullDate(d)) Then
    Return ""  'セットないよう
End If
Return d.ToString("yyyyMMddHHmmss")
End Function
Public Shared Function __西暦HH_MM_内部用(ByVal d As Date) As String
If (isNullDate(d)) Then
    Return ""  'セットないよう
End If
Return d.ToString("HH:mm")
End Function
'-----------------------------------------------------------------
Public Shared Function __西暦YYYYMMDD_内部用(ByVal d As Date) As String
If (isNullDate(d)) Then
    Return ""  'セットないよう
End If
Return d.ToString("yyyyMMdd")
End Function
Public Shared Function __西暦MMDD_内部用(ByVal d As Date) As String
If (isNullDate(d)) Then
    ' The placeholder keeps the MM/dd width.
    Return "  /  "
End If
Return d.ToString("MM/dd")
End Function
'-----------------------------------------------------------------
Public Shared Function __和暦YYYYMM_内部用(ByVal d As Date) As String
'和暦に変換する
If (isNullDate(d)) Then
    Return ""  '日付が不明な場合
End If
' Under the Japanese calendar, yy is the era year with no era name, so 2024-12 gives "0612".
Return d.ToString("yyMM", JapanseCalendarCultureInfo)
End Function
''' <summary>
''' gg puts the era name directly before the era year, with no space.
''' </summary>
Public Shared Function 和暦YMDHMS(ByVal d As Date) As String
'和暦に変換する
Return d.ToString("ggyy'年'MM'月'dd'日' HH'時'mm'分'ss'秒'", JapanseCalendarCultureInfo)
End Function
Public Shared Function 和暦YMDHM(ByVal d As Date) As String
'和暦に変換する
Return d.ToString("ggyy'年'MM'月'dd'日' HH'時'mm'分'", JapanseCalendarCultureInfo)
End Function
Public Shared Function 和暦YY年MM月DD日空白HH_colon_MM(ByVal d As Date) As String
'和暦に変換する
Return d.ToString("ggyy'年'MM'月'dd'日' HH:mm", JapanseCalendarCultureInfo)
End Function
Public Shared Function 和暦MM月DD日空白HH_colon_MM(ByVal d As Date) As String
'和暦に変換する
Return d.ToString("MM'月'dd'日' HH:mm", JapanseCalendarCultureInfo)
End Function
' 12月02日(月) 09:22 形式
Public Shared Function 和暦MM月DD日_曜日空白HH_colon_MM(ByVal d As Date) As String
'和暦に変換する
Return d.ToString("MM'月'dd'日'", JapanseCalendarCultureInfo) & 曜日_カッコつき1文字(d) & d.ToString(" HH:mm", JapanseCalendarCultureInfo)
End Function

Public Shared Function H時M分S秒(ByVal d As Date) As String
Return d.ToString("HH'時'mm'分'ss'秒'", JapanseCalendarCultureInfo)
End Function
Public Shared Function H時M分(ByVal d As Date) As String
Return d.ToString("HH'時'mm'分'", JapanseCalendarCultureInfo)
End Function
Public Shared Function 和暦YMDHM_オプション専用(ByVal d As Date) As String
Return d.ToString("MM'月'dd'日' HH:mm", JapanseCalendarCultureInfo)
End Function
'-------------------------------------------------------------------------------
Public Shared Function 年齢(ByVal d As Date, _
                       Optional ByVal この日までに何歳か As Date = Nothing) As Integer
' A Date left as Nothing is 0001-01-01 at midnight, which isNullDate treats as null, so the
' default compares against today.
If (isNullDate(この日までに何歳か)) Then この日までに何歳か = Date.Today
' DateDiff by month counts month boundaries crossed, so day-of-month is corrected only when both
' dates share a month. Example: born 2000-05-20 and checked on 2024-05-10 gives 288 months, which
' is 24 years, and 20 > 10 brings it to 23.
Dim del As Integer = DateDiff(DateInterval.Month, d, この日までに何歳か)
Dim year As Integer = Fix(del / 12)
If (西暦M_Int(d) = 西暦M_Int(この日までに何歳か)) Then
    '年Mが同じ場合
    If (西暦D_Int(d) > 西暦D_Int(この日までに何歳か)) Then
    year -= 1
    End If
End If
Return year
End Function
Public Shared Sub 開始終了時間を年月日つきで求める(ByVal i開始時間 As String, ByVal i終了時間 As String _
                 , ByRef o開始_年月日時間 As Date _
                 , ByRef o終了_年月日時間 As Date _
                 , Optional ByVal is最大は翌日の0時 As Boolean = False _
                 , Optional ByVal iベース_年月日 As Date = Nothing)
' Both outputs stay Nothing if either time fails to parse. The base date defaults to 2099-01-01.
o開始_年月日時間 = Nothing
o終了_年月日時間 = Nothing
Dim iベース_年月日文字列 As String = "2099-01-01"
If (Not isNullDate(iベース_年月日)) Then iベース_年月日文字列 = 西暦YMD(iベース_年月日)
If (IsDate(i開始時間) AndAlso IsDate(i終了時間)) Then
'OK
Else
    Exit Sub
End If
' This compares strings, so it follows time order only for same-width values such as zero-padded
' HH:mm.
If (i開始時間 < i終了時間) Then
    o開始_年月日時間 = CDate(iベース_年月日文字列 & " " & i開始時間)
    o終了_年月日時間 = CDate(iベース_年月日文字列 & " " & i終了時間)
Else
    ' Reached when the end is earlier or equal, so the end moves to the next day. 22:00 to 02:00
    ' on 2024-01-01 becomes 2024-01-01 22:00 to 2024-01-02 02:00, and equal times span 24 hours.
    ' With is最大は翌日の0時, the end is next-day 00:00.
    Dim iEndは As String = i終了時間
    If (is最大は翌日の0時) Then iEndは = "00:00"
    o開始_年月日時間 = CDate(iベース_年月日文字列 & " " & i開始時間)
    o終了_年月日時間 = CDate(翌日または前日(CDate(iベース_年月日文字列)) & " " & iEndは)
End If
End Sub
'-------------------------------------------------------------------------
Public Shared Function Isお互いの期間が重なっている(ByVal i年月日_開始1 As Date, ByVal i年月日_終了1 As Date _
            , ByVal i年月日_開始2 As Date, ByVal i年月日_終了2 As Date, Optional ByVal is終了日時と開始日時は重なってても良い As Boolean = True) As Boolean
' Each pair is swapped into order first. The last Else is reached when 開始2 < 開始1 ≤ 終了2 ≤ 終了1,
' which is an overlap. With touching allowed, 1–5 and 5–8 overlap; without it, 5 < 5 fails, and
' the ElseIf finds 開始2 ≤ 開始1 false, so the result is False.
Dim b As Boolean = False
If (i年月日_開始1 > i年月日_終了1) Then
    Dim wk As Date = i年月日_開始1
    i年月日_開始1 = i年月日_終了1
    i年月日_終了1 = wk
End If
If (i年月日_開始2 > i年月日_終了2) Then
    Dim wk As Date = i年月日_開始2
    i年月日_開始2 = i年月日_終了2
    i年月日_終了2 = wk
End If
If (is終了日時と開始日時は重なってても良い) Then
    If (i年月日_開始1 <= i年月日_開始2 AndAlso i年月日_開始2 <= i年月日_終了1) Then
        b = True
    ElseIf (i年月日_開始1 > i年月日_終了2 OrElse i年月日_終了2 > i年月日_終了1) Then
        If (i年月日_開始2 <= i年月日_開始1 AndAlso i年月日_開始1 <= i年月日_終了2) Then
            b = True
        End If
    Else
        b = True
    End If
Else
    If (i年月日_開始1 <= i年月日_開始2 AndAlso i年月日_開始2 < i年月日_終了1) Then
        b = True
    ElseIf (i年月日_開始1 >= i年月日_終了2 OrElse i年月日_終了2 > i年月日_終了1) Then
        If (i年月日_開始2 <= i年月日_開始1 AndAlso i年月日_開始1 < i年月日_終了2) Then
            b = True
        End If
    Else
        b = True
    End If
End If
Return b
End Function
Public Shared Function Is期間の中に完全に含まれる(ByVal i期間_開始 As Date, ByVal i期間_終了 As Date _
            , ByVal iチェックされる日時_開始 As Date, ByVal iチェックされる日時_終了 As Date) As Boolean
If (i期間_開始 > i期間_終了) Then
    Dim wk As Date = i期間_開始
    i期間_開始 = i期間_終了
    i期間_終了 = wk
End If
If (iチェックされる日時_開始 > iチェックされる日時_終了) Then
    Dim wk As Date = iチェックされる日時_開始
    iチェックされる日時_開始 = iチェックされる日時_終了
    iチェックされる日時_終了 = wk
End If
' True when the checked period starts or ends inside the range, as the callers place a period
' (e.g. a visit in the week of its start); FCLib's Is期間の中に完全に含まれる_本当に完全に含まれている
' needs both ends inside.
If (i期間_開始 <= iチェックされる日時_開始 AndAlso iチェックされる日時_開始 <= i期間_終了) Then
ElseIf (i期間_開始 > iチェックされる日時_終了 OrElse iチェックされる日時_終了 > i期間_終了) Then
    ' For a range of 1–7, a checked period of 6–9 or 0–3 returns True, but 0–9 returns False even
    ' though it spans the whole range.
    Return False
End If
Return True
End Function
Protected Friend Shared Function isNullDate(ByVal d As Date) As Boolean
' Any time other than midnight is never null.
If ("00:00" <> Format(d, "HH:mm")) Then
    Return False
End If
Return isNullDate(d.ToString)
End Function
Protected Friend Shared Function isNullDate(ByVal d As String) As Boolean
If (Not IsDate(d)) Then
    Return True
End If
Dim iYY As Integer = 西暦Y_Int(CDate(d))
' Here 1900-01-01 counts as null whatever the time, because the string overload does not check the
' time.
If (iYY = 1900 AndAlso DatePart("m", d) = 1 AndAlso DatePart("d", d) = 1) Then '1899/12/30で1900/1/1のようようになる
    Return True
ElseIf (iYY = 1 OrElse iYY = 1899 And DatePart("h", d) = 0 And DatePart("n", d) = 0 And DatePart("s", d) = 0) Then
    'SQLのデフォルト "1899-12-30 00:00:00"、"1900-01-01 00:00:00"
    Return True
End If
Return False
End Function
End Class
