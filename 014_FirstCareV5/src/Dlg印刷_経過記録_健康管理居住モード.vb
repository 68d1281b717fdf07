''' <summary>
''' All layout and behaviour come from AbstractDlg印刷_経過記録.
''' </summary>
Public Class Dlg印刷_経過記録_健康管理居住モード

End Class
