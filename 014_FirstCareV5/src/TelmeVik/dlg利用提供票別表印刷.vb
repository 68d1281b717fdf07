' Holds a print dialog's nested record of an office key, service type and service code, with
' equality and hashing taken over all three fields so that sets and LINQ treat identical records
' as one.
Imports FirstCareV5
Partial Public Class dlg利用提供票別表印刷
    Inherits System.Windows.Forms.Form

    Public Class 事業所サービス情報
        Public Property サービスコード As String
        Public Property サービス種類 As String
        Public Property FK_サービス事業所 As String

        Public Sub New()
        End Sub
        ''' <summary>
        ''' This constructor leaves サービスコード as Nothing, which compares equal to an empty code.
        ''' </summary>
        Public Sub New(ByVal iFK_サービス事業所 As String, ByVal iサービス種類 As String)
            FK_サービス事業所 = iFK_サービス事業所
            サービス種類 = iサービス種類
        End Sub

        ''' <summary>Equal when office, service type and code are; so Distinct keeps one entry per pair.</summary>
        Public Overrides Function Equals(ByVal obj As Object) As Boolean
            Dim o = TryCast(obj, 事業所サービス情報)
            Return o IsNot Nothing AndAlso o.FK_サービス事業所 = FK_サービス事業所 AndAlso o.サービス種類 = サービス種類 AndAlso o.サービスコード = サービスコード
        End Function
        Public Overrides Function GetHashCode() As Integer
            ' The three fields are joined with tabs, and Nothing is hashed as an empty string.
            ' This matches VB's string equality, so a record with code Nothing and one with code
            ' "" are equal and hash alike.
            Return (If(FK_サービス事業所, "") & vbTab & If(サービス種類, "") & vbTab & If(サービスコード, "")).GetHashCode()
        End Function
    End Class
End Class
