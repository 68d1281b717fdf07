' Written from its caller (c医療_前月からの一括スケジュール複写Manager.check前月のスケジュール) and the instruction periods of c医療_請求_月単位情報.
Option Strict Off
Option Explicit On

''' <summary>
''' Holds the instruction periods (指示期間, 指示期間２, 特別指示１, 特別指示２) that reach into a target month, then tells
''' whether a day of that month lies in one of them. A period with no start date is ignored; one with a start and no
''' end runs on without an end.
''' </summary>
Public Class c医療_スケジュール指示期間内Checker

    Private m期間リスト As New List(Of KeyValuePair(Of Date, Date))

    ''' <summary>
    ''' Keeps the periods that overlap the month i月初..i月末 and returns True when there is at least one.
    ''' </summary>
    Public Function check月展開後の月に指示期間存在(ByVal i月初 As Date, ByVal i月末 As Date,
                                          ByVal i指示_開始 As Date, ByVal i指示_終了 As Date,
                                          ByVal i指示２_開始 As Date, ByVal i指示２_終了 As Date,
                                          ByVal i特別指示１_開始 As Date, ByVal i特別指示１_終了 As Date,
                                          ByVal i特別指示２_開始 As Date, ByVal i特別指示２_終了 As Date) As Boolean
        m期間リスト = New List(Of KeyValuePair(Of Date, Date))
        Add期間(i月初, i月末, i指示_開始, i指示_終了)
        Add期間(i月初, i月末, i指示２_開始, i指示２_終了)
        Add期間(i月初, i月末, i特別指示１_開始, i特別指示１_終了)
        Add期間(i月初, i月末, i特別指示２_開始, i特別指示２_終了)
        Return 0 < m期間リスト.Count
    End Function

    Private Sub Add期間(ByVal i月初 As Date, ByVal i月末 As Date, ByVal i開始 As Date, ByVal i終了 As Date)
        If mAdo.isNullDate(i開始) Then Return
        Dim s As Date = i開始.Date
        Dim e As Date = If(mAdo.isNullDate(i終了), Date.MaxValue.Date, i終了.Date)
        If e < s Then Return
        If s <= i月末.Date AndAlso i月初.Date <= e Then
            m期間リスト.Add(New KeyValuePair(Of Date, Date)(s, e))
        End If
    End Sub

    ''' <summary>The day lies in one of the periods kept by the last check月展開後の月に指示期間存在.</summary>
    Public Function isスケジュールが指示期間内(ByVal i日 As Date) As Boolean
        Dim d As Date = i日.Date
        For Each kv As KeyValuePair(Of Date, Date) In m期間リスト
            If kv.Key <= d AndAlso d <= kv.Value Then Return True
        Next
        Return False
    End Function

End Class
