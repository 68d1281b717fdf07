''' <summary>
''' Print dialog of the 居宅療養管理指導 plans: adds whether the user's and the office's copies are
''' printed (控印刷).
''' </summary>
Public Class AbstractDlg印刷_居宅療養管理指導計画書

End Class
