' Written from its one caller, c通所系日付別設定DataSet.find対象サービスの本日のおたよりデータ (c日常業務_サービス提供_通所系日付別設定.6.vb).

''' <summary>
''' The conditions find対象サービスの本日のおたよりデータ puts on the おたより帳 records: the service (an empty
''' serviceNo takes every service; a record's サービス種類 may list several codes, comma-separated) and, when
''' a date is given, the day (time ignored). The service is read each time a record is tested, so a serviceNo
''' changed after the query is built (15 taken as 72) still applies when the query runs.
''' </summary>
Public Class cLinq_対象サービスの本日のおたよりデータ_説明
    Public serviceNo As String
    Public i対象年月日 As Date

    Public Sub New(ByVal serviceNo As String, ByVal i対象年月日 As Date)
        Me.serviceNo = serviceNo
        Me.i対象年月日 = i対象年月日
    End Sub

    ''' <summary>The service condition: its ed(d) tells whether record d is of serviceNo.</summary>
    Public ReadOnly Property WHERE対象サービス As cLinq_対象サービスの本日のおたよりデータ_説明
        Get
            Return Me
        End Get
    End Property

    Public Function ed(ByVal d As cデータ_おたより帳) As Boolean
        If String.IsNullOrEmpty(serviceNo) Then Return True
        If d Is Nothing OrElse d.サービス種類 Is Nothing Then Return False
        Return Split(d.サービス種類, ",").Any(Function(s) Trim(s) = serviceNo)
    End Function

    ''' <summary>The day condition: the record's 対象年月日 is the day i対象年月日.</summary>
    Public ReadOnly Property subWHERE As Func(Of cデータ_おたより帳, Boolean)
        Get
            Return Function(d) d IsNot Nothing AndAlso d.対象年月日.Date = i対象年月日.Date
        End Get
    End Property
End Class
