Imports System.Globalization
Imports System.Text.RegularExpressions

''' <summary>
''' Dates from text that may carry a Japanese era: "令和6年4月1日", "R06.04.01", "H31/4/30", " 令和 元年05月01日"
''' as well as the Western forms CDate takes. 元 counts as year 1.
''' </summary>
Public Class DateJp
    Private Shared ReadOnly mEraForm As New Regex("^\s*(?<era>[^\d\s元]+)\s*(?<y>元|\d{1,2})\s*[年./-]\s*(?<m>\d{1,2})\s*(?:[月./-]\s*(?:(?<d>\d{1,2})\s*日?)?)?\s*(?<t>\d{1,2}:\d{2}(:\d{2})?)?\s*$")

    ''' <summary>Replaces 元 (first era year) by 01: "令和元年5月1日" gives "令和01年5月1日".</summary>
    Public Shared Function 元To01(ByVal s As String) As String
        If s Is Nothing Then Return ""
        Return s.Replace("元年", "01年").Replace("元.", "01.").Replace("元/", "01/")
    End Function

    Public Shared Function TryParse(ByVal s As String, ByRef result As Date) As Boolean
        If String.IsNullOrWhiteSpace(s) Then Return False
        Dim t As String = StrConv(s, VbStrConv.Narrow).Trim()
        Dim m As Match = mEraForm.Match(t)
        If m.Success Then
            Dim first As Date? = EraStart(m.Groups("era").Value)
            If first Is Nothing Then Return False
            Dim y As Integer = If(m.Groups("y").Value = "元", 1, CInt(m.Groups("y").Value))
            Dim mo As Integer = CInt(m.Groups("m").Value)
            Dim d As Integer = If(m.Groups("d").Success, CInt(m.Groups("d").Value), 1)
            Dim year As Integer = first.Value.Year + y - 1
            If mo < 1 OrElse mo > 12 OrElse d < 1 OrElse d > Date.DaysInMonth(year, mo) Then Return False
            result = New Date(year, mo, d)
            If m.Groups("t").Success Then result = result.Add(TimeSpan.Parse(m.Groups("t").Value))
            Return True
        End If
        Dim r As Date
        If Date.TryParse(t, CultureInfo.GetCultureInfo("ja-JP"), DateTimeStyles.None, r) Then
            result = r
            Return True
        End If
        Return False
    End Function

    ' The first day of an era given by name (令和), initial (R) or first letter of its name (令).
    Private Shared Function EraStart(ByVal era As String) As Date?
        Dim eras = Global.FCLib.fc.fc.d日付関係.GetJapanaseEras()
        For Each kv In eras
            If kv.Value = era Then Return kv.Key
        Next
        For Each kv In eras
            If String.Equals(Global.FCLib.fc.fc.d日付関係.Get英略元号(kv.Key), era, StringComparison.OrdinalIgnoreCase) OrElse kv.Value.Substring(0, 1) = era Then Return kv.Key
        Next
        Return Nothing
    End Function

    Public Shared Function IsDate(ByVal s As Object) As Boolean
        If s Is Nothing Then Return False
        If TypeOf s Is Date Then Return True
        Return TryParse(s.ToString(), Nothing)
    End Function

    Public Shared Function Parse(ByVal s As String) As Date
        Dim d As Date
        If TryParse(s, d) Then Return d
        Throw New FormatException("日付ではありません：" & s)
    End Function

    ''' <summary>CDate that also takes era text; a date passes through.</summary>
    Public Shared Function [CDate](ByVal v As Object) As Date
        If TypeOf v Is Date Then Return DirectCast(v, Date)
        Return Parse(If(v, "").ToString())
    End Function
End Class

''' <summary>DateJp's checks for callers that import the module.</summary>
Public Module DateJpModule
    Public Function IsDate(ByVal s As Object) As Boolean
        Return DateJp.IsDate(s)
    End Function
End Module
