''' <summary>
''' Public class that declares no fields, methods or properties here.
''' </summary>
Public Class AbstractDlg印刷_計画書関連_作成リストあり

End Class
