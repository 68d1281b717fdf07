Imports FirstCareV5
Namespace Global.TelmeVik
''' <summary>
''' Controls and layout for this form are declared in its designer partial class.
''' </summary>
Public Class f提供サービス計画書_訪問看護報告書

End Class
End Namespace
