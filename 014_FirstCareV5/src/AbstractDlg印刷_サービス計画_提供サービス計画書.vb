''' <summary>
''' Print dialog of the provider plans (訪問介護, 訪問看護, 通所介護): adds which sheets are printed
''' (GroupBox1, with the user-status record) and whether the title says 介護予防.
''' </summary>
Public Class AbstractDlg印刷_サービス計画_提供サービス計画書

End Class
