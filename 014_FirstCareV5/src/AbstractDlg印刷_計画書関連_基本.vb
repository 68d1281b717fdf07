''' <summary>
''' Print dialog of the plan sheets: shows whose plan is printed and lets the user choose how the
''' name is masked (虫食い / 塗り潰し / なし). Subclass dialogs add their own choices.
''' </summary>
Public Class AbstractDlg印刷_計画書関連_基本

End Class
