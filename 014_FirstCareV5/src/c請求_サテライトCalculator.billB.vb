Partial Public Class c請求_サテライトCalculator

    ''' <summary>
    ''' A 特地/中山間 or 処遇改善/特定処遇改善 add-on row whose satellite none of the month's schedules of its
    ''' service type and office still holds (a satellite whose key was changed) takes the satellite of the first
    ''' of those schedules. FK_サテライトOrg keeps the key the row had.
    ''' </summary>
    Public Shared Sub reAssignFK_サテライトFor特地_中山間_処遇_加算(ByVal io提供票リスト As List(Of c請求_基本), ByVal i月間DBリスト As List(Of c月間DB_データ))
        If io提供票リスト Is Nothing OrElse i月間DBリスト Is Nothing Then Exit Sub
        For Each r As c請求_基本 In io提供票リスト
            If Not (r.Is特地加算行や中山間地域行 OrElse r.Is介護職員処遇改善加算行 OrElse r.Is介護職員等特定処遇改善加算行) Then Continue For
            Dim sサテライト As List(Of Integer) = i月間DBリスト.Where(Function(m) Mid(m.対象_サービス種類, 1, 2) = Mid(r.サービス種類, 1, 2) AndAlso m.FK_サービス事業所 = r.FK_事業所) _
                                                        .Select(Function(m) m.FK_サテライト).Distinct().ToList()
            If 0 < sサテライト.Count AndAlso Not sサテライト.Contains(r.FK_サテライト) Then r.FK_サテライト = sサテライト(0)
        Next
    End Sub

    ''' <summary>
    ''' Satellites of one office and service type that bill at the same unit price (地域区分) are billed as one: their
    ''' detail rows take one FK_サテライト (the office's own, Integer.MinValue, when it is among them, else the first
    ''' satellite), and FK_サテライトList holds the satellites joined there.
    ''' </summary>
    Public Shared Sub reAssignFK_サテライトGroupby地域単価(ByVal io別表_明細行リスト As List(Of c請求_基本), ByVal i月間DBリスト As List(Of c月間DB_データ))
        If io別表_明細行リスト Is Nothing Then Exit Sub
        For Each grp In io別表_明細行リスト.GroupBy(Function(r) New With {Key .種類 = Mid(r.サービス種類, 1, 2), Key r.FK_事業所, Key r.単位数単価})
            Dim sサテライト As List(Of Integer) = grp.Select(Function(r) r.FK_サテライト).Distinct().ToList()
            Dim i代表 As Integer = If(sサテライト.Contains(Integer.MinValue), Integer.MinValue, sサテライト(0))
            For Each r As c請求_基本 In grp
                r.FK_サテライト = i代表
                r.FK_サテライトList = New List(Of Integer)(sサテライト)
            Next
        Next
    End Sub

End Class
