''' <summary>
''' Declares a print dialog that inherits everything from its abstract base class, adding nothing.
''' </summary>
Public Class Dlg印刷_サービス計画_居宅サービス計画_4_5_6
    Inherits FirstCareV5.AbstractDlg印刷_サービス計画_居宅サービス計画


End Class
