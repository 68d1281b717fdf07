''' <summary>
''' Print dialog of the progress records: creator (作成者), date printed outside the frame, the
''' order of the records and the orientation, besides the user and the privacy setting.
''' </summary>
Public Class AbstractDlg印刷_経過記録

End Class
