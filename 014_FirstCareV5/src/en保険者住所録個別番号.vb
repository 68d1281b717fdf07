' Written from its caller (m利用者パネル情報 names the regional support centre of a card by it) and the office master, which keeps each office's names by service type.
''' <summary>
''' The service type under which the office master keeps the individual name of an office of the
''' insurer's address book: the regional support centre (地域包括支援センター) is filed under 介護予防支援 (46).
''' </summary>
Public Enum en保険者住所録個別番号
    包括支援センター = 46
End Enum
