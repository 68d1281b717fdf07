' Written from its callers (the day-service by-date screen: the 通所介護 note and record finders treat 15 as 72 when the office runs only 認知症対応型通所介護).

Namespace Global.FCLib
    Partial Public Module mCashManager
        ''' <summary>
        ''' The own office's day care is 認知症対応型通所介護 (72) alone: 72 is authorised and neither
        ''' 通所介護 (15) nor 地域密着型通所介護 (78) is.
        ''' </summary>
        Public ReadOnly Property is自社情報_通所介護系_72認知通所のみ As Boolean
            Get
                Return "" <> get_認証適用後のサービス種類別自社FK_事業所List("72") AndAlso
                       "" = get_認証適用後のサービス種類別自社FK_事業所List("15") AndAlso
                       "" = get_認証適用後のサービス種類別自社FK_事業所List("78")
            End Get
        End Property
    End Module
End Namespace
