Namespace Global.FCLib

    Partial Public Module mCashManager

        ''' <summary>
        ''' The own office FK by service type in the older array form (index = service-type number 0-99,
        ''' "" where the own office has none), as m認証 hands it to the licence check. The own-office row
        ''' holds the offices after the licence is applied, so is認証適用後 reads the same list.
        ''' </summary>
        Public Function get_旧仕様互換のためのサービス種類別FK_事業所array(ByVal is認証適用後 As Boolean) As String()
            EnsureLoaded()
            Dim ary(99) As String
            For i As Integer = 0 To 99
                ary(i) = get_認証適用後のサービス種類別自社FK_事業所List(i)
            Next
            Return ary
        End Function

    End Module

End Namespace
