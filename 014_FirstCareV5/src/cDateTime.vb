' Written from its one caller (dlg職員情報_登録更新: the date and time put before an error message, cst.JpDateStr(cst.NowDate.ToString("yyyyMM")) & cst.NowTime.ToString("HH:mm")).

''' <summary>
''' The current date and time, taken once when the instance is made, and the Japanese-era text of a
''' "yyyyMM" or "yyyyMMdd" string (followed by a space, ready for a time to be appended).
''' </summary>
Public Class cDateTime

    Private ReadOnly mNow As DateTime = DateTime.Now

    Public ReadOnly Property NowDate As Date
        Get
            Return mNow.Date
        End Get
    End Property

    Public ReadOnly Property NowTime As DateTime
        Get
            Return mNow
        End Get
    End Property

    ''' <summary>"202004" gives the era year and month, "20200401" the era date; other text comes back as it is.</summary>
    Public Function JpDateStr(ByVal yyyyMMorYyyyMMdd As String) As String
        Dim s As String = If(yyyyMMorYyyyMMdd, "").Trim
        Dim d As Date
        If s.Length = 6 AndAlso Date.TryParseExact(s, "yyyyMM", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, d) Then
            Return fc.d日付関係.和暦YM(d) & " "
        ElseIf s.Length = 8 AndAlso Date.TryParseExact(s, "yyyyMMdd", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, d) Then
            Return fc.d日付関係.和暦YMD(d, False) & " "
        End If
        Return s
    End Function
End Class
