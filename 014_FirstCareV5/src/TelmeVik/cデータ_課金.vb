' Declares an empty class with no members.
Imports FirstCareV5
Public Class cデータ_課金

End Class
