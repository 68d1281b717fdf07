' Written from its caller (cサービス計画_基本調査票's copy of the current information) and the open-ended date the insurance cards use elsewhere (#12/31/2099#).
''' <summary>Calendar bounds the screens share.</summary>
Public Class cCalendar
    ''' <summary>The open end of a period: an end date equal to it means the period has no end.</summary>
    Public Const MaxDate As Date = #12/31/2099#
End Class
