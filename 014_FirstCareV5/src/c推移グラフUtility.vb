' Written from its callers (the 実績管理 trend graphs: for a chosen 居宅 service type they add the 総合事業 types that belong to it) and c請求_基本.Get居宅Or予防To総合支援_サービス種類すべて.

''' <summary>Helpers the trend graphs (推移グラフ) of 実績管理 share.</summary>
Public Class c推移グラフUtility

    ''' <summary>
    ''' The 総合事業 service types counted with a 居宅 service type, keyed by that type: "11" (訪問介護)
    ''' gives A1 to A4 and "15" (通所介護) A5 to A8. Types with no 総合事業 counterpart are not keys.
    ''' </summary>
    Public Shared Function create総合事業種類List() As Dictionary(Of String, String())
        Dim ret As New Dictionary(Of String, String())
        For Each s As String In New String() {"11", "15"}
            Dim list As String() = c請求_基本.Get居宅Or予防To総合支援_サービス種類すべて(s)
            If list IsNot Nothing AndAlso 0 < list.Length Then ret.Add(s, list)
        Next
        Return ret
    End Function

End Class
