Imports FirstCareV5
Namespace Global.TelmeVik
''' <summary>
''' Empty part; the designer part adds the office-name combo and layout.
''' </summary>
Public Class AbstractDlg印刷_日常業務

End Class
End Namespace
