''' <summary>
''' Public class that declares no fields, methods or properties here.
''' </summary>
Public Class AbstractDlg印刷_ダイアログ

End Class
