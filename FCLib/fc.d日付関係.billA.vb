Namespace fc
    Partial Public Module fc
        Partial Public Class d日付関係
            ''' <summary>"09時05分"; a null date gives "" with isNull時空白.</summary>
            Public Shared Overloads Function H時M分(ByVal d As Date, ByVal isNull時空白 As Boolean) As String
                If isNull時空白 AndAlso isNullDate(d) Then Return ""
                Return H時M分(d)
            End Function
        End Class
    End Module
End Namespace
