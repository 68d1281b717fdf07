Imports FirstCareV5
Namespace Global.TelmeVik
''' <summary>
''' Declares no members, so instances carry no data.
''' </summary>
Public Class cデータ_課金

End Class
End Namespace
