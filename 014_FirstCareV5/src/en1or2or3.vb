''' <summary>Which progress record a record screen shows (m経過記録モード); 1 is the care-support record.</summary>
Public Enum en1or2or3
    提供サービス = 2
End Enum
