' Written from its uses in c日常業務_サービス提供_通所系日付別設定.c通所系日付別設定DataSet (the finders of the day's records: With New c期間別記録用 ... Where .ed_利用者(d) / .sbサービス種類.ed(v)).
Option Strict Off

''' <summary>
''' The conditions a finder of the day-service records picks records by, for use inside a LINQ Where:
''' the resident (iFK_利用者, ed_利用者) and the service types of the day (sbサービス種類, ed).
''' </summary>
Public Class c期間別記録用

    ''' <summary>The service types a record may have: its first two characters must be one of them.</summary>
    Public Class cサービス種類条件
        Private ReadOnly mサービス種類 As List(Of String)

        Public Sub New(ByVal iサービス種類 As IEnumerable(Of String))
            mサービス種類 = If(iサービス種類 Is Nothing, New List(Of String), New List(Of String)(iサービス種類))
        End Sub

        Public Shared Widening Operator CType(ByVal iサービス種類 As List(Of String)) As cサービス種類条件
            Return New cサービス種類条件(iサービス種類)
        End Operator

        ''' <summary>
        ''' The record (any record with サービス種類) has one of the types; with no types given (no
        ''' schedule that day) every record passes.
        ''' </summary>
        Public Function ed(ByVal v As Object) As Boolean
            If mサービス種類.Count = 0 Then Return True
            Dim s As String = Mid(CStr(If(v.サービス種類, "")), 1, 2)
            Return mサービス種類.Exists(Function(x) Mid(x, 1, 2) = s)
        End Function
    End Class

    ''' <summary>The resident the records are looked for.</summary>
    Public iFK_利用者 As String = ""
    Public sbサービス種類 As New cサービス種類条件(Nothing)

    ''' <summary>The record (any record with FK_利用者) is the resident's.</summary>
    Public Function ed_利用者(ByVal d As Object) As Boolean
        Return CStr(If(d.FK_利用者, "")) = iFK_利用者
    End Function

End Class
