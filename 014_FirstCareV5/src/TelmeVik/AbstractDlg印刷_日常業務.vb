' Empty class; the daily-business print base exposes an instance of it as its dialog.
Imports FirstCareV5
Public Class AbstractDlg印刷_日常業務

End Class
