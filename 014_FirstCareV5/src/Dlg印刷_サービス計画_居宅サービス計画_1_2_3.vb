' Declares a print dialog that inherits everything from its abstract base class, adding nothing.
Imports FirstCareV5.m報告書用紙.STR_サービス計画


Public Class Dlg印刷_サービス計画_居宅サービス計画_1_2_3
    Inherits FirstCareV5.AbstractDlg印刷_サービス計画_居宅サービス計画


End Class
