Imports FirstCareV5
Namespace Global.TelmeVik
''' <summary>
''' Controls and layout are in the designer file; edit them with the designer.
''' </summary>
Public Class f提供サービス計画書_H27通所介護計画書


End Class
End Namespace
